namespace PelneLia.Orders {
    using System;
    using System.Data;
    using System.IO;
    using System.Windows.Forms;
    using PelneLia.Components.Orders;

    /// <summary>
    /// The order window: shows one order of the orders data and asks the host for its customer
    /// or product.
    /// </summary>
    public partial class OrderDetails : Form {

        public delegate void CustomerDetailRequestedEventHandler(string customerID);

        public delegate void ProductDetailRequestedEventHandler(string productID);

        public event CustomerDetailRequestedEventHandler CustomerDetailsRequested;

        public event ProductDetailRequestedEventHandler ProductDetailsRequested;

        private readonly dsOrders orders = new dsOrders();

        private dsOrders.tblOrdersRow order;

        public OrderDetails() {
            InitializeComponent();
            // The data file ships beside the assembly that holds dsOrders.
            orders.ReadXml(Path.Combine(Path.GetDirectoryName(typeof(dsOrders).Assembly.Location), "dsOrders.xml"));
        }

        public OrderDetails(string orderID) : this() {
            SetOrder(orderID);
        }

        /// <summary>
        /// Shows the order with this ID; an ID that the data doesn't hold leaves the fields empty.
        /// </summary>
        public void SetOrder(string orderID) {
            order = orders.tblOrders.FindByOrderID(orderID);
            txtOrderID.Text = FieldText(orders.tblOrders.OrderIDColumn);
            txtProduct.Text = FieldText(orders.tblOrders.ProductColumn);
            txtDate.Text = FieldText(orders.tblOrders.DateColumn);
            txtQuantity.Text = FieldText(orders.tblOrders.QuantityColumn);
            txtCustomerID.Text = FieldText(orders.tblOrders.CustomerIDColumn);
            txtPaid.Text = FieldText(orders.tblOrders.PaidColumn);
        }

        private string FieldText(DataColumn column) {
            return (order == null || order.IsNull(column)) ? string.Empty : (string)order[column];
        }

        private void btnCustomer_Click(object sender, EventArgs e) {
            CustomerDetailRequestedEventHandler handler = CustomerDetailsRequested;
            if (order != null && handler != null) {
                handler(FieldText(orders.tblOrders.CustomerIDColumn));
            }
        }

        private void btnProduct_Click(object sender, EventArgs e) {
            ProductDetailRequestedEventHandler handler = ProductDetailsRequested;
            if (order != null && handler != null) {
                handler(FieldText(orders.tblOrders.ProductColumn));
            }
        }
    }
}
