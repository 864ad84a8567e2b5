' Keeps DataSets in an XML file, stordata.xml in the program folder unless a path is given. Each
' DataSet sits under a root element named after its Namespace, in a child named after DataSetName
' that holds the data and a sibling with "Schema" appended that holds the XSD. The write methods
' serialise data and schema, merge them into the existing file (or into a new document when the
' file cannot be loaded) and save it. The read methods locate the same elements and rebuild a
' DataSet from the schema first, then the data. The server-list methods move the pipe-separated
' "DataConnectionStrings" value to and from such a file, one row per server.
Imports System.Xml
Imports System.IO
Imports System.Data

Public Class DB_XML

#Region "  Local Public  "

    ''' <summary>
    ''' Sets only the starting capacity of the memory streams; they grow past it for larger
    ''' DataSets.
    ''' </summary>
    Private Const BufferSize As Int32 = 5000 'in bytes
    Public Const SCHEMA As String = "Schema"

#Region "  XML Storage public methods  "

    ''' <summary>
    ''' Returns Nothing rather than throwing when the file cannot be loaded, when the namespace,
    ''' data or schema element is missing, or when their XML does not fit a DataSet.
    ''' </summary>
    Public Shared Function GetDataSetFromXMLStorage(ByVal strNamespace As String, ByVal strData As String) As DataSet
        Dim thisDataSet As DataSet = New DataSet
        Dim strDataSchema As String
        Dim StrTempXml As String
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim xmlNs As XmlNode
        Dim xmlData As XmlNode
        Dim xmlSchema As XmlNode
        Dim sMSData As IO.MemoryStream = New IO.MemoryStream(BufferSize)
        Dim sMSSchema As IO.MemoryStream = New IO.MemoryStream(BufferSize)

        Try

            xmlDoc.Load(GetXMLDirectory() + XML_DATA)

        Catch ex As Exception
            Return Nothing
        End Try

        Try

            ' The names are used as XPath expressions, so strNamespace must match the root element
            ' and strData a direct child of it. A missing root leaves xmlNs as Nothing, and the
            ' exception this causes on the next line is caught.
            xmlNs = xmlDoc.SelectSingleNode(strNamespace)
            xmlData = xmlNs.SelectSingleNode(strData)
            strDataSchema = strData + SCHEMA
            xmlSchema = xmlNs.SelectSingleNode(strDataSchema)

        Catch ex As Exception
            Return Nothing
        End Try

        If xmlData Is Nothing Or xmlSchema Is Nothing Then Return Nothing

        ' The schema is loaded first so that ReadXml fills tables with the declared columns and
        ' types instead of inferring them from the data.
        Try
            StrTempXml = xmlSchema.OuterXml
            Dim sReadSchema As IO.StringReader = New IO.StringReader(StrTempXml)
            thisDataSet.ReadXmlSchema(sReadSchema)
            StrTempXml = xmlData.OuterXml
            Dim sReadData As IO.StringReader = New IO.StringReader(StrTempXml)
            thisDataSet.ReadXml(sReadData)
        Catch ex As Exception
            Return Nothing
        End Try

        Return thisDataSet
    End Function

    ''' <summary>
    ''' Same lookup as the overload above, but it reads the file at strFile instead of stordata.xml.
    ''' </summary>
    Public Shared Function GetDataSetFromXMLStorage(ByVal strNamespace As String, ByVal strData As String, ByVal strFile As String) As DataSet
        Dim thisDataSet As DataSet = New DataSet
        Dim strDataSchema As String
        Dim StrTempXml As String
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim xmlNs As XmlNode
        Dim xmlData As XmlNode
        Dim xmlSchema As XmlNode
        Dim sMSData As IO.MemoryStream = New IO.MemoryStream(BufferSize)
        Dim sMSSchema As IO.MemoryStream = New IO.MemoryStream(BufferSize)

        Try

            xmlDoc.Load(strFile)

        Catch ex As Exception
            Return Nothing
        End Try

        Try

            xmlNs = xmlDoc.SelectSingleNode(strNamespace)
            xmlData = xmlNs.SelectSingleNode(strData)
            strDataSchema = strData + SCHEMA
            xmlSchema = xmlNs.SelectSingleNode(strDataSchema)

        Catch ex As Exception
            Return Nothing
        End Try

        If xmlData Is Nothing Or xmlSchema Is Nothing Then Return Nothing

        Try
            StrTempXml = xmlSchema.OuterXml
            Dim sReadSchema As IO.StringReader = New IO.StringReader(StrTempXml)
            thisDataSet.ReadXmlSchema(sReadSchema)
            StrTempXml = xmlData.OuterXml
            Dim sReadData As IO.StringReader = New IO.StringReader(StrTempXml)
            thisDataSet.ReadXml(sReadData)
        Catch ex As Exception
            Return Nothing
        End Try

        Return thisDataSet
    End Function

    ''' <summary>
    ''' Creates or replaces this DataSet's data and schema elements in stordata.xml and keeps the
    ''' entries of other DataSets under the same root element.
    ''' </summary>
    Public Overloads Shared Sub WriteXmlToStorage(ByVal thisDataSet As DataSet)
        Dim sMSData As IO.MemoryStream
        Dim sMSSchema As IO.MemoryStream
        Dim strTempXml As String
        Dim strDataSchema As String
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim xmlNs As XmlNode
        Dim xmlNode As XmlNode
        Dim xmlDatat As XmlNode
        Dim xmlSchema As XmlNode
        Dim xmlDocTemp As XmlDocument = New XmlDocument
        Dim xmlStorage As XmlNode
        Dim xmlEntry As XmlNode

        If thisDataSet Is Nothing Then Return
        sMSData = New IO.MemoryStream(BufferSize)
        sMSSchema = New IO.MemoryStream(BufferSize)
        ' Each stream is rewound after writing so that the later Load reads it from the start.
        thisDataSet.WriteXml(sMSData)
        sMSData.Seek(0, SeekOrigin.Begin)
        thisDataSet.WriteXmlSchema(sMSSchema)
        sMSSchema.Seek(0, SeekOrigin.Begin)

        Try

            ' A missing or unreadable file is ignored. The entry is then built in an empty
            ' document, which the final Save writes over the file.
            xmlDoc.Load(GetXMLDirectory() + XML_DATA)

        Catch ex As Exception
        End Try

        Try
            xmlNs = xmlDoc.SelectSingleNode(thisDataSet.Namespace)
        Catch ex As Exception
        End Try

        ' An XmlDocument allows only one root element, so if the file's root has another name this
        ' AppendChild throws and nothing is saved.
        If xmlNs Is Nothing Then
            xmlNs = xmlDoc.CreateElement(thisDataSet.Namespace)
            xmlDoc.AppendChild(xmlNs)
        End If

        strDataSchema = thisDataSet.DataSetName + SCHEMA
        Try
            xmlDatat = xmlNs.SelectSingleNode(thisDataSet.DataSetName)
            xmlSchema = xmlNs.SelectSingleNode(strDataSchema)
        Catch ex As Exception
        End Try

        If xmlDatat Is Nothing Then
            xmlDatat = xmlDoc.CreateElement(thisDataSet.DataSetName)
            xmlNs.AppendChild(xmlDatat)
        End If

        If xmlSchema Is Nothing Then
            xmlSchema = xmlDoc.CreateElement(strDataSchema)
            xmlNs.AppendChild(xmlSchema)
        End If

        Try
            xmlDocTemp.Load(sMSData)
            ' LastChild picks the root element of the serialised DataSet and skips any XML
            ' declaration written before it.
            xmlNode = xmlDocTemp.LastChild
            strTempXml = xmlNode.OuterXml
            ' Setting InnerXml replaces whatever the element held before. If anything here throws,
            ' the element keeps its previous content, or stays empty when just created, and the
            ' save still goes ahead.
            xmlDatat.InnerXml = strTempXml
        Catch ex As Exception
        End Try

        Try
            xmlDocTemp.Load(sMSSchema)
            xmlNode = xmlDocTemp.LastChild
            strTempXml = xmlNode.OuterXml
            xmlSchema.InnerXml = strTempXml
        Catch ex As Exception
        End Try

        xmlDoc.Save(GetXMLDirectory() + XML_DATA)
    End Sub

    ''' <summary>
    ''' Same merge as the overload above, against the file at strFile. A file that cannot be loaded
    ''' is replaced by a new one on Save.
    ''' </summary>
    Public Overloads Shared Sub WriteXmlToStorage(ByVal thisDataSet As DataSet, ByVal strFile As String)
        Dim sMSData As IO.MemoryStream
        Dim sMSSchema As IO.MemoryStream
        Dim strTempXml As String
        Dim strDataSchema As String
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim xmlNs As XmlNode
        Dim xmlNode As XmlNode
        Dim xmlDatat As XmlNode
        Dim xmlSchema As XmlNode
        Dim xmlDocTemp As XmlDocument = New XmlDocument
        Dim xmlStorage As XmlNode
        Dim xmlEntry As XmlNode

        If thisDataSet Is Nothing Then Return
        sMSData = New IO.MemoryStream(BufferSize)
        sMSSchema = New IO.MemoryStream(BufferSize)
        thisDataSet.WriteXml(sMSData)
        sMSData.Seek(0, SeekOrigin.Begin)
        thisDataSet.WriteXmlSchema(sMSSchema)
        sMSSchema.Seek(0, SeekOrigin.Begin)

        Try

            xmlDoc.Load(strFile)

        Catch ex As Exception
        End Try

        Try
            xmlNs = xmlDoc.SelectSingleNode(thisDataSet.Namespace)
        Catch ex As Exception
        End Try

        If xmlNs Is Nothing Then
            xmlNs = xmlDoc.CreateElement(thisDataSet.Namespace)
            xmlDoc.AppendChild(xmlNs)
        End If

        strDataSchema = thisDataSet.DataSetName + SCHEMA
        Try
            xmlDatat = xmlNs.SelectSingleNode(thisDataSet.DataSetName)
            xmlSchema = xmlNs.SelectSingleNode(strDataSchema)
        Catch ex As Exception
        End Try

        If xmlDatat Is Nothing Then
            xmlDatat = xmlDoc.CreateElement(thisDataSet.DataSetName)
            xmlNs.AppendChild(xmlDatat)
        End If

        If xmlSchema Is Nothing Then
            xmlSchema = xmlDoc.CreateElement(strDataSchema)
            xmlNs.AppendChild(xmlSchema)
        End If

        Try
            xmlDocTemp.Load(sMSData)
            xmlNode = xmlDocTemp.LastChild
            strTempXml = xmlNode.OuterXml
            xmlDatat.InnerXml = strTempXml
        Catch ex As Exception
        End Try

        Try
            xmlDocTemp.Load(sMSSchema)
            xmlNode = xmlDocTemp.LastChild
            strTempXml = xmlNode.OuterXml
            xmlSchema.InnerXml = strTempXml
        Catch ex As Exception
        End Try

        xmlDoc.Save(strFile)
    End Sub

#End Region

#Region "  Local XML Read/Write  "

    Public Const XML_DATA As String = "stordata.xml"

    ''' <summary>
    ''' Builds a "ServerList"/"Servers" DataSet from the stored list and writes it to strXmlName.
    ''' Each pipe-separated entry becomes a row, in order; an empty stored value still gives one row
    ''' with an empty value.
    ''' </summary>
    Public Shared Sub SaveServerListToXml(ByVal strXmlName As String)
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iIndex As Int32
        Dim strArray() As String
        Dim strServer As String

        ds.Namespace = "ServerList"
        ds.DataSetName = "Servers"

        dt.Columns.Add(New DataColumn("ServerString", GetType(String)))
        dt.Columns.Add(New DataColumn("Value", GetType(String)))
        ds.Tables.Add(dt)

        Try
            ' Treats the value as encrypted first. If Crypto.DecryptString throws, the raw value
            ' is split instead.
            strArray = Split(Crypto.DecryptString(Reg.VIGetRegistryValue("DataConnectionStrings")), "|")
        Catch ex As Exception
            strArray = Split(Reg.VIGetRegistryValue("DataConnectionStrings"), "|")
        End Try

        For Each strServer In strArray

            dr = dt.NewRow()
            ' Str puts a leading space before non-negative numbers. Since iIndex starts at 0, the
            ' first row is named "Server  0" with two spaces.
            dr.Item("ServerString") = "Server " & Str(iIndex)
            dr.Item("Value") = strServer
            iIndex = iIndex + 1
            ds.Tables(0).Rows.Add(dr)

        Next

        WriteXmlToStorage(ds, strXmlName)
    End Sub

    ''' <summary>
    ''' Reverses SaveServerListToXml by reading the "ServerList"/"Servers" entry from strXmlName. It
    ''' joins the Value column of every row with "|" in row order and stores the result, so rows a
    ''' and b give "a|b". It returns False only when the entry cannot be read.
    ''' </summary>
    Public Shared Function LoadServerListFromXml(ByVal strXmlName As String) As Boolean

        Dim ds As DataSet
        Dim dr As DataRow
        Dim iIndex As Int32
        Dim StrDataConnectionStrings As String
        ds = GetDataSetFromXMLStorage("ServerList", "Servers", strXmlName)
        If ds Is Nothing Then Return False

        For Each dr In ds.Tables(0).Rows
            If iIndex > 0 Then StrDataConnectionStrings = StrDataConnectionStrings & "|"
            StrDataConnectionStrings = StrDataConnectionStrings + dr.Item("Value")
            iIndex = iIndex + 1
        Next

        ' The joined string is stored as it came from the file, with no call to Crypto.
        Reg.VISetRegistryValue("DataConnectionStrings", StrDataConnectionStrings)
        Return True

    End Function

    ''' <summary>
    ''' The folder of the executable with its closing separator. For C:\App\tool.exe it returns
    ''' C:\App\.
    ''' </summary>
    Private Shared Function GetXMLDirectory() As String
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function

#End Region

#End Region

End Class
