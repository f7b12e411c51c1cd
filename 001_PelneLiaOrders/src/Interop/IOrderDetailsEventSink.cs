/*
 * Declares the IDispatch event interface that COM clients implement to receive customer and
 * product detail requests by ID.
 */
namespace PelneLia.Orders.Interop {
    using System.Runtime.InteropServices;

    [ComVisibleAttribute(true), InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IOrderDetailsEventSink {

        void CustomerDetailsRequested(string customerID);
        
        void ProductDetailsRequested(string productID);
    }
}
