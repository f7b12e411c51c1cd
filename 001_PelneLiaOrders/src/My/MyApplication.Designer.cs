namespace PelneLia.Orders.My {
    using System.Diagnostics;
    using System.CodeDom.Compiler;
    using System.ComponentModel;

    using Microsoft.VisualBasic.CompilerServices;

    [EditorBrowsable(EditorBrowsableState.Never),GeneratedCode("MyTemplate", "8.0.0.0")]
    internal class MyApplication : Microsoft.VisualBasic.ApplicationServices.ApplicationBase {
        [DebuggerNonUserCode]
        public MyApplication()  {
        }
    }
}
