/*
 * Exposes a PelneLia.Orders.OrderDetails form to COM through the InteropFormProxyBase base class,
 * re-raising the form's two detail-request events as this class's events, which
 * ComSourceInterfaces publishes to COM clients as IOrderDetailsEventSink. The constructor builds a
 * form with no order. Initialize swaps in a new form built from an order ID. SetOrder passes a new
 * ID to the current form instead of replacing it.
 */
namespace PelneLia.Orders.Interop {
    using Microsoft.InteropFormTools;
    using System.Runtime.InteropServices;
    
    [ComVisibleAttribute(true), ComSourceInterfaces(typeof(IOrderDetailsEventSink))]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    public class OrderDetails : InteropFormProxyBase {

        #region Event Declarations

        /// <summary>
        /// Backing delegate for CustomerDetailsRequested; it stays null until a subscriber is
        /// added, so the forwarding handler checks for null before invoking it.
        /// </summary>
        private PelneLia.Orders.OrderDetails.CustomerDetailRequestedEventHandler CustomerDetailsRequestedEvent;

        private PelneLia.Orders.OrderDetails.ProductDetailRequestedEventHandler ProductDetailsRequestedEvent;
        #endregion

        #region Construction

        /// <summary>
        /// A parameterless constructor lets COM create the proxy, so the form starts without an
        /// order until Initialize or SetOrder supplies one.
        /// </summary>
        public OrderDetails() {
            FormInstance = new PelneLia.Orders.OrderDetails();
            RegisterFormInstance();
        }

        #endregion

        #region Event Body Definitions

        public event PelneLia.Orders.OrderDetails.CustomerDetailRequestedEventHandler CustomerDetailsRequested
        {
            // Synchronized locks on this instance, so concurrent add and remove calls cannot
            // overwrite each other's change to the combined delegate.
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                CustomerDetailsRequestedEvent += value;
            }

            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                CustomerDetailsRequestedEvent -= value;
            }
        }

        /// <summary>
        /// Same locking pattern as CustomerDetailsRequested, backed by
        /// ProductDetailsRequestedEvent.
        /// </summary>
        public event PelneLia.Orders.OrderDetails.ProductDetailRequestedEventHandler ProductDetailsRequested
        {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                ProductDetailsRequestedEvent += value;
            }

            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                ProductDetailsRequestedEvent -= value;
            }
        }
        #endregion

        #region Event Hooks

        /// <summary>
        /// Forwards the form's own events to this proxy's subscribers; it relies on FormInstance
        /// being a PelneLia.Orders.OrderDetails, and the cast throws otherwise.
        /// </summary>
        protected override void HookCustomEvents() {
            PelneLia.Orders.OrderDetails castFormInstance = (PelneLia.Orders.OrderDetails)FormInstance;
            castFormInstance.CustomerDetailsRequested += new PelneLia.Orders.OrderDetails.CustomerDetailRequestedEventHandler(castFormInstance_CustomerDetailsRequested);
            castFormInstance.ProductDetailsRequested += new PelneLia.Orders.OrderDetails.ProductDetailRequestedEventHandler(castFormInstance_ProductDetailsRequested);
        }

        private void castFormInstance_CustomerDetailsRequested(string customerID) {
            // Copying the field to a local first means a subscriber removed on another thread
            // after the null check cannot make the call below fail on null.
            PelneLia.Orders.OrderDetails.CustomerDetailRequestedEventHandler handlerDelegate = CustomerDetailsRequestedEvent;
            if ((handlerDelegate != null)) {
                handlerDelegate(customerID);
            }
        }

        private void castFormInstance_ProductDetailsRequested(string productID) {
            // Same local-copy guard as the customer handler; the product ID is passed through
            // unchanged.
            PelneLia.Orders.OrderDetails.ProductDetailRequestedEventHandler handlerDelegate = ProductDetailsRequestedEvent;
            if ((handlerDelegate != null)) {
                handlerDelegate(productID);
            }
        }

        #endregion

        #region Method Definitions

        [System.Diagnostics.DebuggerStepThroughAttribute()]
        public virtual void Initialize(string orderID) {
            // Unregistering the current form before replacing it pairs with the
            // RegisterFormInstance call made for that form; the form built from orderID is then
            // registered in its place.
            UnregisterFormInstance();
            FormInstance = new PelneLia.Orders.OrderDetails(orderID);
            RegisterFormInstance();
        }
        
        [System.Diagnostics.DebuggerStepThroughAttribute()]
        public virtual void SetOrder(string orderID) {
            
            // Unlike Initialize, this keeps the same form instance and registration and hands the
            // ID to the form's own SetOrder; the cast throws if FormInstance is not that form
            // type.
            PelneLia.Orders.OrderDetails castFormInstance = (PelneLia.Orders.OrderDetails)FormInstance;
            castFormInstance.SetOrder(orderID);
        }

        #endregion
    }
}
