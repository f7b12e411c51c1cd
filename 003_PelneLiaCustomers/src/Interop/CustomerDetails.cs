/*
 * Exposes a customer details form to COM callers through an interop proxy, building a default form
 * at construction and swapping in a customer-specific one on Initialize.
 */
using System.Diagnostics;
using System.Runtime.InteropServices;
using Microsoft.InteropFormTools;

namespace PelneLia.Customers.Interop
{
  [
  ComVisible(true),
  ClassInterface(ClassInterfaceType.AutoDual)
]
  public class CustomerDetails : InteropFormProxyBase
  {
    public CustomerDetails()
        : base()
    {
      FormInstance = new PelneLia.Customers.CustomerDetails();
      RegisterFormInstance();
    }

    [DebuggerStepThrough]
    public virtual void Initialize(string customerID)
    {
      // Unregistering comes first, while the old form is still FormInstance, so the replacement is
      // registered in its place.
      UnregisterFormInstance();
      FormInstance = new PelneLia.Customers.CustomerDetails(customerID);
      RegisterFormInstance();
    }
  }
}
