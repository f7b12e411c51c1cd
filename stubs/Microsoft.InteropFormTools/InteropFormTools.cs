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

        /// <summary>
        /// The form that the proxy exposes; the host shows it.
        /// </summary>
        public Form FormInstance { get; protected set; }

        /// <summary>
        /// Hooks the proxy's events to the current FormInstance.
        /// </summary>
        protected void RegisterFormInstance() {
            HookCustomEvents();
        }

        /// <summary>
        /// Disposes the current FormInstance, which is about to be replaced.
        /// </summary>
        protected void UnregisterFormInstance() {
            if (FormInstance != null) {
                FormInstance.Dispose();
            }
        }

        protected virtual void HookCustomEvents() {
        }
    }
}
