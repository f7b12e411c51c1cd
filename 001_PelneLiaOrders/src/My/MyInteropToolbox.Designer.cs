namespace PelneLia.Orders.My {
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.InteropFormTools;
    
    [Microsoft.VisualBasic.CompilerServices.StandardModule()]
    [Microsoft.VisualBasic.HideModuleName()]
    internal sealed class MyInteropToolbox {
        
        private static InteropToolbox _toolbox = new InteropToolbox();
        
        public static InteropToolbox InteropToolbox {
            get {
                return _toolbox;
            }
        }
    }
}
