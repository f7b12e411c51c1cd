/*
 * Exercises the order proxy. Initialize and SetOrder fill the six read-only boxes from the orders
 * data, and SetOrder keeps the same window while Initialize replaces the one the constructor made.
 * The buttons raise the proxy's events with the shown order's customer ID and product, or nothing
 * when no order is shown.
 */
namespace PelneLia.Orders.Tests {
    using System.Collections.Generic;
    using System.Linq;
    using System.Windows.Forms;
    using Xunit;
    using OrderDetailsProxy = PelneLia.Orders.Interop.OrderDetails;

    public class OrderDetailsTests {

        /// <summary>
        /// The order of these names matches the expected arrays below, and each must equal a
        /// designer Name.
        /// </summary>
        private static readonly string[] FieldNames = { "txtOrderID", "txtProduct", "txtDate", "txtQuantity", "txtCustomerID", "txtPaid" };

        private static string[] Fields(OrderDetailsProxy proxy) {
            return FieldNames.Select(name => proxy.FormInstance.Controls[name].Text).ToArray();
        }

        // Clicks both buttons of the shown window and lists the requests that reach the proxy.
        private static List<string> ClickBoth(OrderDetailsProxy proxy) {
            List<string> requests = new List<string>();
            proxy.CustomerDetailsRequested += customerID => requests.Add("customer " + customerID);
            proxy.ProductDetailsRequested += productID => requests.Add("product " + productID);
            // The window is shown first because Button.PerformClick does nothing unless the button
            // can be selected, which requires a visible form.
            proxy.FormInstance.Show();
            ((Button)proxy.FormInstance.Controls["btnCustomer"]).PerformClick();
            ((Button)proxy.FormInstance.Controls["btnProduct"]).PerformClick();
            return requests;
        }

        [Fact]
        public void InitializeShowsTheOrderFromTheData() {
            OrderDetailsProxy proxy = new OrderDetailsProxy();
            proxy.Initialize("1003");
            Assert.Equal(new[] { "1003", "Office Chair", "2026-11-17", "4", "C300", "Yes" }, Fields(proxy));
            proxy.FormInstance.Dispose();
        }

        [Fact]
        public void SetOrderSwitchesTheSameWindowToAnotherOrder() {
            OrderDetailsProxy proxy = new OrderDetailsProxy();
            proxy.Initialize("1001");
            Form window = proxy.FormInstance;
            proxy.SetOrder("1002");
            // SetOrder must reuse the current window, not build a new one.
            Assert.Same(window, proxy.FormInstance);
            Assert.Equal(new[] { "1002", "Desk Lamp", "2026-11-09", "5", "C200", "No" }, Fields(proxy));
            window.Dispose();
        }

        [Fact]
        public void ButtonsRaiseTheProxyEventsWithTheShownOrder() {
            OrderDetailsProxy proxy = new OrderDetailsProxy();
            Form emptyWindow = proxy.FormInstance;
            proxy.Initialize("1004");
            // Initialize must dispose the empty window that the constructor created before it
            // replaces it.
            Assert.True(emptyWindow.IsDisposed);
            // The requests are recorded in click order, customer first, because each handler runs
            // during its PerformClick.
            Assert.Equal(new[] { "customer C100", "product Filing Cabinet" }, ClickBoth(proxy));
            proxy.FormInstance.Dispose();
        }

        [Fact]
        public void WithoutAKnownOrderFieldsAreEmptyAndNothingIsRequested() {
            OrderDetailsProxy proxy = new OrderDetailsProxy();
            // A fresh proxy shows no order, so the fields are empty and both click handlers skip
            // raising, since they require an order.
            Assert.All(Fields(proxy), Assert.Empty);
            Assert.Empty(ClickBoth(proxy));
            proxy.SetOrder("1001");
            // An unknown ID clears a previously shown order: the lookup yields null and FieldText
            // then returns empty for every box.
            proxy.SetOrder("9999");
            Assert.All(Fields(proxy), Assert.Empty);
            proxy.FormInstance.Dispose();
        }
    }
}
