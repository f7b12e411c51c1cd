''' <summary>
''' Plays the host's part: opens the order window of the order ID it is given (an empty one when it
''' is given none), opens the customer window when the order window asks for a customer, and writes
''' a requested product to standard output. It ends when the order window is closed.
''' </summary>
Module Host

    Private WithEvents orderDetails As PelneLia.Orders.Interop.OrderDetails

    Sub Main(ByVal args() As String)
        orderDetails = New PelneLia.Orders.Interop.OrderDetails()
        If args.Length > 0 Then
            orderDetails.Initialize(args(0))
        End If
        System.Windows.Forms.Application.Run(orderDetails.FormInstance)
    End Sub

    Private Sub orderDetails_CustomerDetailsRequested(ByVal customerID As String) Handles orderDetails.CustomerDetailsRequested
        Dim customerDetails As New PelneLia.Customers.Interop.CustomerDetails()
        customerDetails.Initialize(customerID)
        customerDetails.FormInstance.Show()
    End Sub

    Private Sub orderDetails_ProductDetailsRequested(ByVal productID As String) Handles orderDetails.ProductDetailsRequested
        System.Console.WriteLine(productID)
    End Sub

End Module
