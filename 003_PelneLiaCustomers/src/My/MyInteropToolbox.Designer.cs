using Microsoft.InteropFormTools;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace PelneLia.Customers.My
{
  [StandardModule, HideModuleName()]
  internal sealed class MyInteropToolbox
  {
    private static InteropToolbox _toolbox = new InteropToolbox();

    public static InteropToolbox InteropToolbox
    {
      get
      {
        return _toolbox;
      }
    }
  }
}
