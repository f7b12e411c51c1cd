// Stand-in for Microsoft.InteropFormTools, which no package registry serves: only the members that
// the proxies, the My/ toolbox files and the host example call, written from those callers.
namespace Microsoft.InteropFormTools {
    using System.Windows.Forms;

    /// <summary>
    /// The toolbox that each part's My/MyInteropToolbox creates; nothing else is called on it.
    /// </summary>
    public class InteropToolbox {
    }

    /// <summary>
    /// Base of the COM proxies: holds the form that a proxy exposes to the host.
    /// </summary>
    public class InteropFormProxyBase {

        private Form registeredForm;

        /// <summary>
        /// The form that the proxy exposes; the host shows it.
        /// </summary>
        public Form FormInstance { get; protected set; }

        /// <summary>
        /// Takes the current FormInstance on and hooks the proxy's events to it.
        /// </summary>
        protected void RegisterFormInstance() {
            registeredForm = FormInstance;
            HookCustomEvents();
        }

        /// <summary>
        /// Lets go of the registered form, which is about to be replaced, and disposes it.
        /// </summary>
        protected void UnregisterFormInstance() {
            if (registeredForm != null) {
                registeredForm.Dispose();
                registeredForm = null;
            }
        }

        protected virtual void HookCustomEvents() {
        }
    }
}
