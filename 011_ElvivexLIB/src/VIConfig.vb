Imports ElviVex.Management

''' <summary>
''' The program's settings, as name/value strings in one place at a time: a registry key (under
''' HKEY_CURRENT_USER, through ElviVex.Management.Reg) or a section of an XML file (through
''' ElviVex.Management.DB_XML).
''' </summary>
Public Class VIConfig

    Public Enum ConfigSource
        Registry
        XMLFile
    End Enum

    ''' <summary>
    ''' Root of every VIConfig file; each section is one DataSet under it.
    ''' </summary>
    Private Const XML_ROOT As String = "VIConfig"

    Private Shared m_Source As ConfigSource = ConfigSource.Registry
    Private Shared m_File As String
    Private Shared m_Section As String

    ''' <summary>
    ''' Registry: path is the key, and it becomes Reg.VI_REG_KEY, where ElviVex.Management also
    ''' keeps its values; section is not used. XMLFile: path is the file and section the part of it.
    ''' </summary>
    Public Shared Sub SetConfigMode(ByVal source As ConfigSource, ByVal path As String, ByVal section As String)
        m_Source = source
        If source = ConfigSource.Registry Then
            Reg.VI_REG_KEY = path
        Else
            m_File = path
            m_Section = section
        End If
    End Sub

    ''' <summary>
    ''' Nothing when the value is absent or cannot be read.
    ''' </summary>
    Public Shared Function VIGetConfigureValue(ByVal name As String) As String
        If m_Source = ConfigSource.Registry Then Return Reg.VIGetRegistryValue(name)
        Dim t As DataTable = LoadSection()
        If t Is Nothing Then Return Nothing
        Dim r As DataRow = t.Rows.Find(name)
        If r Is Nothing Then Return Nothing
        Return CStr(r("Value"))
    End Function

    Public Shared Sub VISetConfigureValue(ByVal name As String, ByVal value As String)
        If m_Source = ConfigSource.Registry Then
            Reg.VISetRegistryValue(name, value)
            Return
        End If
        Dim t As DataTable = LoadSection()
        If t Is Nothing Then t = NewSection()
        Dim r As DataRow = t.Rows.Find(name)
        If r Is Nothing Then
            t.Rows.Add(name, value)
        Else
            r("Value") = value
        End If
        DB_XML.WriteXmlToStorage(t.DataSet, m_File)
    End Sub

    Private Shared Function LoadSection() As DataTable
        Dim ds As DataSet = DB_XML.GetDataSetFromXMLStorage(XML_ROOT, m_Section, m_File)
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return Nothing
        Dim t As DataTable = ds.Tables(0)
        t.PrimaryKey = New DataColumn() {t.Columns("Name")}
        Return t
    End Function

    Private Shared Function NewSection() As DataTable
        Dim ds As New DataSet(m_Section)
        ds.Namespace = XML_ROOT
        Dim t As DataTable = ds.Tables.Add("Setting")
        t.Columns.Add("Name", GetType(String))
        t.Columns.Add("Value", GetType(String))
        t.PrimaryKey = New DataColumn() {t.Columns("Name")}
        Return t
    End Function

End Class
