using System.Data;
using System.IO;
using System.Windows.Forms;
using PelneLia.Components.Customers;

namespace PelneLia.Customers
{
  /// <summary>
  /// The customer window: shows one customer of the customers data.
  /// </summary>
  public partial class CustomerDetails : Form
  {
    private readonly dsCustomers customers = new dsCustomers();

    public CustomerDetails()
    {
      InitializeComponent();
      // The labels take the columns' captions, which default to the column names.
      dsCustomers.tblCustomersDataTable table = customers.tblCustomers;
      lblFirstName.Text = table.FirstNameColumn.Caption;
      lblLastName.Text = table.LastNameColumn.Caption;
      lblLastSale.Text = table.LastSaleColumn.Caption;
      lblPhone.Text = table.PhoneColumn.Caption;
      lblZIP.Text = table.ZIPColumn.Caption;
      lblCustomerID.Text = table.CustomerIDColumn.Caption;
      // The data file ships beside the assembly that holds dsCustomers.
      customers.ReadXml(Path.Combine(Path.GetDirectoryName(typeof(dsCustomers).Assembly.Location), "dsCustomers.xml"));
    }

    public CustomerDetails(string customerID)
        : this()
    {
      // An ID that the data doesn't hold leaves the fields empty.
      dsCustomers.tblCustomersRow customer = customers.tblCustomers.FindByCustomerID(customerID);
      if (customer == null)
      {
        return;
      }
      txtFirstName.Text = FieldText(customer, customers.tblCustomers.FirstNameColumn);
      txtLastName.Text = FieldText(customer, customers.tblCustomers.LastNameColumn);
      txtLastSale.Text = FieldText(customer, customers.tblCustomers.LastSaleColumn);
      txtPhone.Text = FieldText(customer, customers.tblCustomers.PhoneColumn);
      txtZIP.Text = FieldText(customer, customers.tblCustomers.ZIPColumn);
      txtCustomerID.Text = customer.CustomerID;
    }

    private static string FieldText(DataRow row, DataColumn column)
    {
      return row.IsNull(column) ? string.Empty : (string)row[column];
    }
  }
}
