''' <summary>
''' Writes a DorririoSudokuGenStruct to an XML file and reads it back; the structure's field names
''' serve as element names.
''' </summary>
Public Class ReadWriteXml
    Dim Serializer As New System.Xml.Serialization.XmlSerializer(GetType(DorririoSudokuGenStruct))

    Public Sub WriteXmlFile(ByVal FileName As String, ByVal Grid As DorririoSudokuGenStruct)
        Using Stream As New System.IO.FileStream(FileName, System.IO.FileMode.Create)
            Serializer.Serialize(Stream, Grid)
        End Using
    End Sub
    Public Sub ReadXmlFile(ByVal FileName As String, ByRef Grid As DorririoSudokuGenStruct)
        Using Stream As New System.IO.FileStream(FileName, System.IO.FileMode.Open)
            Grid = Serializer.Deserialize(Stream)
        End Using
    End Sub
End Class
