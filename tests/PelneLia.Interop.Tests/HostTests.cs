/*
 * Runs the Host program's Main in-process through reflection and drives the order window it opens.
 * A timer hands that window to a callback, which clicks buttons, reads fields and closes the
 * windows so Main can return.
 */
namespace PelneLia.Orders.Tests {
    using System;
    using System.IO;
    using System.Reflection;
    using System.Windows.Forms;
    using Xunit;

    public class HostTests {

        // Runs the host with these arguments; once its message loop runs, hands the order window
        // to the user, who must close it.
        private static void RunHost(string[] args, Action<Form> user) {
            // The timer is started before Main because Invoke does not return until the order
            // window is closed. Its ticks are delivered by the message loop running inside Main.
            Timer timer = new Timer { Interval = 200 };
            timer.Tick += (sender, e) => {
                // Stopping the timer first makes the callback run only once.
                timer.Stop();
                user(Application.OpenForms["OrderDetails"]);
            };
            timer.Start();
            try {
                MethodInfo main = Assembly.Load("Host").GetType("Host.Host").GetMethod("Main");
                // The string array is wrapped in an object array so it arrives as Main's single
                // parameter rather than being spread into arguments.
                main.Invoke(null, new object[] { args });
            } finally {
                timer.Dispose();
            }
        }

        [Fact]
        public void HostOpensTheOrderItsCustomerAndPrintsItsProductUntilTheOrderWindowCloses() {
            StringWriter output = new StringWriter();
            TextWriter console = Console.Out;
            string customerShown = null;
            // The console is redirected before the host runs so that anything the product request
            // prints is captured. It is restored in the finally block even when the run fails.
            Console.SetOut(output);
            try {
                // Clicks both buttons, reads the customer window that opened, then closes both.
                RunHost(new[] { "1002" }, order => {
                    ((Button)order.Controls["btnCustomer"]).PerformClick();
                    ((Button)order.Controls["btnProduct"]).PerformClick();
                    // The test relies on the customer click having opened this window by the time
                    // PerformClick returns.
                    Form customer = Application.OpenForms["CustomerDetails"];
                    customerShown = customer.Controls["txtCustomerID"].Text;
                    customer.Close();
                    order.Close();
                });
            } finally {
                Console.SetOut(console);
            }
            Assert.Equal("C200", customerShown);
            // Exactly one line is expected: order 1002's product, printed once by the product
            // click.
            Assert.Equal("Desk Lamp" + Environment.NewLine, output.ToString());
        }

        [Fact]
        public void WithoutAnOrderIDTheHostOpensAnEmptyOrderWindow() {
            string orderShown = null;
            RunHost(new string[0], order => {
                orderShown = order.Controls["txtOrderID"].Text;
                order.Close();
            });
            Assert.Equal(string.Empty, orderShown);
        }
    }
}
