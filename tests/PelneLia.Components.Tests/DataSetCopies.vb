''' <summary>
''' Carries a DataSet out and back the ways that the typed datasets support, each giving a new instance.
''' </summary>
Friend Module DataSetCopies
    
    ''' <summary>
    ''' Writing with the schema lets the fresh instance take back the table layout and key along
    ''' with the rows. The copy is created from the runtime type, so that type needs a public
    ''' parameterless constructor.
    ''' </summary>
    Public Function ThroughWriteXml(ByVal ds As Global.System.Data.DataSet) As Global.System.Data.DataSet
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ds.WriteXml(stream, Global.System.Data.XmlWriteMode.WriteSchema)
        ' Without rewinding, ReadXml would start at the end of what was just written and read
        ' nothing.
        stream.Position = 0
        Dim copy As Global.System.Data.DataSet = CType(Global.System.Activator.CreateInstance(ds.GetType), Global.System.Data.DataSet)
        copy.ReadXml(stream)
        Return copy
    End Function
    
    ''' <summary>
    ''' The serializer is built for the runtime type, so Deserialize gives back that type as Object
    ''' and the caller checks it.
    ''' </summary>
    Public Function ThroughXmlSerializer(ByVal ds As Global.System.Data.DataSet) As Object
        Dim serializer As Global.System.Xml.Serialization.XmlSerializer = New Global.System.Xml.Serialization.XmlSerializer(ds.GetType)
        Dim writer As Global.System.IO.StringWriter = New Global.System.IO.StringWriter()
        serializer.Serialize(writer, ds)
        Return serializer.Deserialize(New Global.System.IO.StringReader(writer.ToString))
    End Function
    
    Public Function ThroughBinaryFormatter(ByVal ds As Global.System.Data.DataSet, ByVal format As Global.System.Data.SerializationFormat) As Object
        ' This sets the format on the caller's dataset itself, which keeps it afterwards.
        ds.RemotingFormat = format
        Dim formatter As Global.System.Runtime.Serialization.Formatters.Binary.BinaryFormatter = New Global.System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        formatter.Serialize(stream, ds)
        stream.Position = 0
        Return formatter.Deserialize(stream)
    End Function
End Module
