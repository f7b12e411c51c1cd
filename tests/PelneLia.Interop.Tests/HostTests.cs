namespace PelneLia.Orders.Tests {
    using System;
    using System.IO;
    using System.Reflection;
    using System.Windows.Forms;
    using Xunit;

    public class HostTests {

        [Fact]
        public void HostOpensTheOrderItsCustomerAndPrintsItsProductUntilTheOrderWindowCloses() {
            StringWriter output = new StringWriter();
            TextWriter console = Console.Out;
            string customerShown = null;
            Timer timer = new Timer { Interval = 200 };
            // Once the host's message loop runs, plays the user: clicks both buttons, reads the
            // customer window that opened, then closes the order window.
            timer.Tick += (sender, e) => {
                timer.Stop();
                Form order = Application.OpenForms["OrderDetails"];
                ((Button)order.Controls["btnCustomer"]).PerformClick();
                ((Button)order.Controls["btnProduct"]).PerformClick();
                Form customer = Application.OpenForms["CustomerDetails"];
                customerShown = customer.Controls["txtCustomerID"].Text;
                customer.Close();
                order.Close();
            };
            timer.Start();
            Console.SetOut(output);
            try {
                MethodInfo main = Assembly.Load("Host").GetType("Host.Host").GetMethod("Main");
                main.Invoke(null, new object[] { new[] { "1002" } });
            } finally {
                Console.SetOut(console);
                timer.Dispose();
            }
            Assert.Equal("C200", customerShown);
            Assert.Equal("Desk Lamp" + Environment.NewLine, output.ToString());
        }
    }
}
