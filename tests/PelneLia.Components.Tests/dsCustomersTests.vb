''' <summary>
''' Tests the typed dsCustomers dataset through its tblCustomers table, which is keyed by the
''' customer ID passed last to AddtblCustomersRow. WithCustomer builds a fresh one-row dataset for
''' each test, so no test sees another's changes. The copy tests carry that dataset through a route
''' in DataSetCopies or through Clone. Each result goes to AssertHoldsCustomer, which checks that a
''' dsCustomers comes back and that the row is found by its key.
''' </summary>
Public Class dsCustomersTests
    
    Private Shared Function WithCustomer() As dsCustomers
        Dim ds As dsCustomers = New dsCustomers()
        ds.tblCustomers.AddtblCustomersRow("Jonas", "Berg", "2026-11-09", "555-0142", "20095", "C200")
        Return ds
    End Function
    
    ''' <summary>
    ''' Takes the untyped result of a copy route. IsType fails unless exactly dsCustomers came back,
    ''' and the ZIP read goes through the column indexer, so the table's column objects are
    ''' exercised as well as the typed property.
    ''' </summary>
    Private Shared Sub AssertHoldsCustomer(ByVal copy As Global.System.Data.DataSet)
        Dim ds As dsCustomers = Assert.IsType(Of dsCustomers)(copy)
        Dim row As dsCustomers.tblCustomersRow = ds.tblCustomers.FindByCustomerID("C200")
        Assert.Equal("Berg", row.LastName)
        Assert.Equal("20095", row(ds.tblCustomers.ZIPColumn))
    End Sub
    
    <Fact()>  _
    Public Sub RowsAreAddedFoundChangedAndRemovedWithTheFourEvents()
        Dim ds As dsCustomers = New dsCustomers()
        Dim actions As Global.System.Collections.Generic.List(Of String) = New Global.System.Collections.Generic.List(Of String)()
        Dim rows As Global.System.Collections.Generic.List(Of dsCustomers.tblCustomersRow) = New Global.System.Collections.Generic.List(Of dsCustomers.tblCustomersRow)()
        ' One handler serves all four events, so each call appends the action and the row in
        ' firing order.
        Dim record As dsCustomers.tblCustomersRowChangeEventHandler = Sub(sender, e)
                                                                         actions.Add(e.Action.ToString)
                                                                         rows.Add(e.Row)
                                                                     End Sub
        AddHandler ds.tblCustomers.tblCustomersRowChanging, record
        AddHandler ds.tblCustomers.tblCustomersRowChanged, record
        AddHandler ds.tblCustomers.tblCustomersRowDeleting, record
        AddHandler ds.tblCustomers.tblCustomersRowDeleted, record
        ds.tblCustomers.AddtblCustomersRow("Jonas", "Berg", "2026-11-09", "555-0142", "20095", "C200")
        Dim row As dsCustomers.tblCustomersRow = ds.tblCustomers.FindByCustomerID("C200")
        Assert.Equal(New String() {"Jonas", "Berg", "2026-11-09", "555-0142", "20095", "C200"}, New String() {row.FirstName, row.LastName, row.LastSale, row.Phone, row.ZIP, row.CustomerID})
        row.Phone = "555-0199"
        Assert.Equal("555-0199", ds.tblCustomers.FindByCustomerID("C200").Phone)
        ds.tblCustomers.RemovetblCustomersRow(row)
        Assert.Null(ds.tblCustomers.FindByCustomerID("C200"))
        ' Each change fires a before and an after event: adding gives Add twice, setting Phone
        ' gives Change twice and removing gives Delete twice. That makes six entries, each for the
        ' same row object.
        Assert.Equal(New String() {"Add", "Add", "Change", "Change", "Delete", "Delete"}, actions)
        Assert.All(rows, Sub(eventRow) Assert.Same(row, eventRow))
    End Sub
    
    <Fact()>  _
    Public Sub CustomerIDIsUniqueAndNotNull()
        Dim ds As dsCustomers = WithCustomer()
        ' A second row with key C200 breaks the unique key, and a Nothing key breaks the not-null
        ' rule. The count of 1 afterwards shows that neither failed add left a row behind.
        Assert.Throws(Of Global.System.Data.ConstraintException)(Sub() ds.tblCustomers.AddtblCustomersRow("Maria", "Lindqvist", "2026-11-17", "555-0177", "80331", "C200"))
        Assert.Throws(Of Global.System.Data.NoNullAllowedException)(Sub() ds.tblCustomers.AddtblCustomersRow("Maria", "Lindqvist", "2026-11-17", "555-0177", "80331", Nothing))
        Assert.Equal(1, ds.tblCustomers.Count)
    End Sub
    
    <Fact()>  _
    Public Sub NullFieldsThrowStrongTypingExceptionButCustomerIDDoesNot()
        ' The new row is never added to the table, and its FirstName starts null.
        Dim row As dsCustomers.tblCustomersRow = WithCustomer().tblCustomers.NewtblCustomersRow()
        Assert.True(row.IsFirstNameNull)
        Assert.Throws(Of Global.System.Data.StrongTypingException)(Function() row.FirstName)
        ' A null CustomerID does not give the StrongTypingException of the other fields; the test
        ' pins down that it throws InvalidCastException instead.
        Assert.Throws(Of Global.System.InvalidCastException)(Function() row.CustomerID)
        row.FirstName = "Maria"
        row.SetFirstNameNull()
        Assert.True(row.IsFirstNameNull)
    End Sub
    
    <Fact()>  _
    Public Sub WriteXmlWithSchemaReadsBackIntoANewDataSet()
        AssertHoldsCustomer(DataSetCopies.ThroughWriteXml(WithCustomer()))
    End Sub
    
    <Fact()>  _
    Public Sub XmlSerializerGivesBackATypedDataSet()
        AssertHoldsCustomer(DataSetCopies.ThroughXmlSerializer(WithCustomer()))
    End Sub
    
    <Fact()>  _
    Public Sub BinarySerializationGivesBackATypedDataSetInEitherRemotingFormat()
        AssertHoldsCustomer(DataSetCopies.ThroughBinaryFormatter(WithCustomer(), Global.System.Data.SerializationFormat.Binary))
        AssertHoldsCustomer(DataSetCopies.ThroughBinaryFormatter(WithCustomer(), Global.System.Data.SerializationFormat.Xml))
    End Sub
    
    <Fact()>  _
    Public Sub CloneGivesATypedDataSetWithWorkingColumns()
        ' Clone copies the schema but not the rows, so the clone starts empty and then takes the
        ' same row as the fixture.
        Dim clone As dsCustomers = Assert.IsType(Of dsCustomers)(WithCustomer().Clone)
        Assert.Equal(0, clone.tblCustomers.Count)
        clone.tblCustomers.AddtblCustomersRow("Jonas", "Berg", "2026-11-09", "555-0142", "20095", "C200")
        AssertHoldsCustomer(clone)
    End Sub
End Class
