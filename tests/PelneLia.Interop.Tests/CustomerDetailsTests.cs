/*
 * Checks, through the customer proxy, that the customer window fills its read-only boxes and its
 * labels from the customers data. It also checks that every box stays empty for an ID that the
 * data does not hold.
 */
using System.Linq;
using Xunit;
using CustomerDetailsProxy = PelneLia.Customers.Interop.CustomerDetails;

namespace PelneLia.Customers.Tests
{
  public class CustomerDetailsTests
  {
    private static string[] Texts(CustomerDetailsProxy proxy, string prefix)
    {
      string[] names = { "FirstName", "LastName", "LastSale", "Phone", "ZIP", "CustomerID" };
      // Controls are found by the Name strings set in the designer, so prefix plus name must match
      // exactly. An unmatched name returns null and the test then fails with a
      // NullReferenceException.
      return names.Select(name => proxy.FormInstance.Controls[prefix + name].Text).ToArray();
    }

    [Fact]
    public void InitializeShowsTheCustomerFromTheData()
    {
      CustomerDetailsProxy proxy = new CustomerDetailsProxy();
      proxy.Initialize("C200");
      Assert.Equal(new[] { "Jonas", "Berg", "2026-11-09", "555-0142", "20095", "C200" }, Texts(proxy, "txt"));
      // The labels come from the column captions. The first two match their column names and the
      // rest carry captions of their own.
      Assert.Equal(new[] { "FirstName", "LastName", "Last Sale Date", "Phone #", "ZIP Code", "Customer ID #" }, Texts(proxy, "lbl"));
      proxy.FormInstance.Dispose();
    }

    [Fact]
    public void UnknownCustomerGivesEmptyFields()
    {
      CustomerDetailsProxy proxy = new CustomerDetailsProxy();
      proxy.Initialize("C999");
      Assert.All(Texts(proxy, "txt"), Assert.Empty);
      proxy.FormInstance.Dispose();
    }
  }
}
