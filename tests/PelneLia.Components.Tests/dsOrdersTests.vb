''' <summary>
''' Tests the typed dsOrders dataset through its tblOrders table, which is keyed by the order ID
''' passed first to AddtblOrdersRow, with each field given and read as a string. WithOrder builds a
''' fresh one-row dataset for each test. The copy tests carry it through a route in DataSetCopies or
''' through Clone. AssertHoldsOrder then checks that a dsOrders comes back, with the order found by
''' its key and its customer ID readable through the column indexer.
''' </summary>
Public Class dsOrdersTests
    
    Private Shared Function WithOrder() As dsOrders
        Dim ds As dsOrders = New dsOrders()
        ds.tblOrders.AddtblOrdersRow("1001", "Oak Desk", "2026-11-02", "2", "C100", "Yes")
        Return ds
    End Function
    
    Private Shared Sub AssertHoldsOrder(ByVal copy As Global.System.Data.DataSet)
        Dim ds As dsOrders = Assert.IsType(Of dsOrders)(copy)
        Dim row As dsOrders.tblOrdersRow = ds.tblOrders.FindByOrderID("1001")
        Assert.Equal("Oak Desk", row.Product)
        Assert.Equal("C100", row(ds.tblOrders.CustomerIDColumn))
    End Sub
    
    <Fact()>  _
    Public Sub RowsAreAddedFoundChangedAndRemovedWithTheFourEvents()
        Dim ds As dsOrders = New dsOrders()
        Dim actions As Global.System.Collections.Generic.List(Of String) = New Global.System.Collections.Generic.List(Of String)()
        Dim rows As Global.System.Collections.Generic.List(Of dsOrders.tblOrdersRow) = New Global.System.Collections.Generic.List(Of dsOrders.tblOrdersRow)()
        Dim record As dsOrders.tblOrdersRowChangeEventHandler = Sub(sender, e)
                                                                   actions.Add(e.Action.ToString)
                                                                   rows.Add(e.Row)
                                                               End Sub
        AddHandler ds.tblOrders.tblOrdersRowChanging, record
        AddHandler ds.tblOrders.tblOrdersRowChanged, record
        AddHandler ds.tblOrders.tblOrdersRowDeleting, record
        AddHandler ds.tblOrders.tblOrdersRowDeleted, record
        ds.tblOrders.AddtblOrdersRow("1001", "Oak Desk", "2026-11-02", "2", "C100", "Yes")
        Dim row As dsOrders.tblOrdersRow = ds.tblOrders.FindByOrderID("1001")
        ' The date column's property is named _Date, and Quantity and Paid are strings, so values
        ' such as 2 and Yes go in and come out unchanged.
        Assert.Equal(New String() {"1001", "Oak Desk", "2026-11-02", "2", "C100", "Yes"}, New String() {row.OrderID, row.Product, row._Date, row.Quantity, row.CustomerID, row.Paid})
        row.Quantity = "3"
        Assert.Equal("3", ds.tblOrders.FindByOrderID("1001").Quantity)
        ds.tblOrders.RemovetblOrdersRow(row)
        Assert.Null(ds.tblOrders.FindByOrderID("1001"))
        ' Adding, changing Quantity and removing each fire a before and an after event, giving the
        ' six actions in pairs, all for the same row object.
        Assert.Equal(New String() {"Add", "Add", "Change", "Change", "Delete", "Delete"}, actions)
        Assert.All(rows, Sub(eventRow) Assert.Same(row, eventRow))
    End Sub
    
    <Fact()>  _
    Public Sub OrderIDIsUniqueAndNotNull()
        Dim ds As dsOrders = WithOrder()
        ' The duplicate key 1001 raises ConstraintException and a Nothing key raises
        ' NoNullAllowedException. The count staying at 1 shows that neither failed add left a row.
        Assert.Throws(Of Global.System.Data.ConstraintException)(Sub() ds.tblOrders.AddtblOrdersRow("1001", "Desk Lamp", "2026-11-09", "5", "C200", "No"))
        Assert.Throws(Of Global.System.Data.NoNullAllowedException)(Sub() ds.tblOrders.AddtblOrdersRow(Nothing, "Desk Lamp", "2026-11-09", "5", "C200", "No"))
        Assert.Equal(1, ds.tblOrders.Count)
    End Sub
    
    <Fact()>  _
    Public Sub NullFieldsShowInIsNullAndThrowOnTypedRead()
        ' This row is already in the table, so the null comes from SetProductNull rather than from
        ' a new row's defaults.
        Dim row As dsOrders.tblOrdersRow = WithOrder().tblOrders(0)
        Assert.False(row.IsProductNull)
        row.SetProductNull()
        Assert.True(row.IsProductNull)
        Assert.Throws(Of Global.System.Data.StrongTypingException)(Function() row.Product)
    End Sub
    
    <Fact()>  _
    Public Sub WriteXmlWithSchemaReadsBackIntoANewDataSet()
        AssertHoldsOrder(DataSetCopies.ThroughWriteXml(WithOrder()))
    End Sub
    
    <Fact()>  _
    Public Sub XmlSerializerGivesBackATypedDataSet()
        AssertHoldsOrder(DataSetCopies.ThroughXmlSerializer(WithOrder()))
    End Sub
    
    <Fact()>  _
    Public Sub BinarySerializationGivesBackATypedDataSetInEitherRemotingFormat()
        AssertHoldsOrder(DataSetCopies.ThroughBinaryFormatter(WithOrder(), Global.System.Data.SerializationFormat.Binary))
        AssertHoldsOrder(DataSetCopies.ThroughBinaryFormatter(WithOrder(), Global.System.Data.SerializationFormat.Xml))
    End Sub
    
    <Fact()>  _
    Public Sub CloneGivesATypedDataSetWithWorkingColumns()
        ' Clone carries the schema without rows, so the clone starts empty and then holds only the
        ' added order.
        Dim clone As dsOrders = Assert.IsType(Of dsOrders)(WithOrder().Clone)
        Assert.Equal(0, clone.tblOrders.Count)
        clone.tblOrders.AddtblOrdersRow("1001", "Oak Desk", "2026-11-02", "2", "C100", "Yes")
        AssertHoldsOrder(clone)
    End Sub
End Class
