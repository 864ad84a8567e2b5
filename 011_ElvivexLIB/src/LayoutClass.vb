Imports System.IO

''' <summary>
''' A saved screen layout: its name, grid type and cameras. Saved layouts are XML files
''' (&lt;Name&gt;.xml, this class serialized) in the folder that the VIConfig value "LayoutPath"
''' names, or in "Layouts" beside the program when it is not set.
''' </summary>
Public Class LayoutClass

    Public Name As String
    Public Cameras As String
    Public LayoutType As Integer

    ''' <summary>
    ''' The saved layouts by name, sorted, or with bFullPath their files' full paths. Empty when
    ''' the folder does not exist.
    ''' </summary>
    Public Shared Function GetConfigList(ByVal bFullPath As Boolean) As String()
        Dim folder As String = VIConfig.VIGetConfigureValue("LayoutPath")
        If String.IsNullOrEmpty(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Layouts")
        If Not Directory.Exists(folder) Then Return New String() {}
        Dim files As String() = Directory.GetFiles(folder, "*.xml")
        Array.Sort(files, StringComparer.OrdinalIgnoreCase)
        If Not bFullPath Then
            For i As Integer = 0 To files.Length - 1
                files(i) = Path.GetFileNameWithoutExtension(files(i))
            Next
        End If
        Return files
    End Function

End Class
