' Holds one camera's picture adjustments and moves them between memory and the database. Load and
' LoadUSB fill the fields for a camera ID and remember that ID. AutoUpdate and AutoUpdateUSB write
' the current values back for the remembered ID, so a load must come first. Reset applies the
' default constants, and DefaultSetting tests for them. When a DB call reports failure, DB.ex is
' copied into Ex.
Imports System.Data.SqlClient
Public Class VideoSettings
    Private m_CameraID As Long
    Private m_Hue As Short
    Private m_Saturation As Short
    Private m_Brightness As Short
    Private m_Contrast As Short
    Private m_Red As Short
    Private m_Blue As Short
    Private m_Green As Short
    Private m_Sharpness As Short
    ''' <summary>
    ''' Last error copied from DB.ex after a failed read or update. It is not cleared when a later
    ''' call succeeds.
    ''' </summary>
    Private m_Ex As Exception
    Public Property Ex() As Exception
        Get
            Return m_Ex
        End Get
        Set(ByVal Value As Exception)
            m_Ex = Value
        End Set
    End Property
    Public Property Hue() As Short
        Get
            Return m_Hue
        End Get
        Set(ByVal Value As Short)
            m_Hue = Value
        End Set
    End Property
    Public Property Saturation() As Short
        Get
            Return m_Saturation
        End Get
        Set(ByVal Value As Short)
            m_Saturation = Value
        End Set
    End Property
    Public Property Brightness() As Short
        Get
            Return m_Brightness
        End Get
        Set(ByVal Value As Short)
            m_Brightness = Value
        End Set
    End Property
    Public Property Contrast() As Short
        Get
            Return m_Contrast
        End Get
        Set(ByVal Value As Short)
            m_Contrast = Value
        End Set
    End Property
    Public Property Red() As Short
        Get
            Return m_Red
        End Get
        Set(ByVal Value As Short)
            m_Red = Value
        End Set
    End Property
    Public Property Blue() As Short
        Get
            Return m_Blue
        End Get
        Set(ByVal Value As Short)
            m_Blue = Value
        End Set
    End Property
    Public Property Green() As Short
        Get
            Return m_Green
        End Get
        Set(ByVal Value As Short)
            m_Green = Value
        End Set
    End Property
    Public Property Sharpness() As Short
        Get
            Return m_Sharpness
        End Get
        Set(ByVal Value As Short)
            m_Sharpness = Value
        End Set
    End Property
    ''' <summary>
    ''' Values that Reset applies and that Load uses for NULL columns.
    ''' </summary>
    Public Const defaultHue As Short = 0
    Public Const defaultSaturation As Short = 127
    Public Const defaultBrightness As Short = -32
    Public Const defaultContrast As Short = 96
    Public Const defaultRed As Short = 90
    Public Const defaultBlue As Short = 127
    Public Const defaultGreen As Short = 127
    Public Const defaultSharpness As Short = 64
    ''' <summary>
    ''' Reads the first row returned for the command text sp_CM_VideoSettings_Get followed by the
    ''' camera ID. It returns True and stores the ID only when a row is read. When there is no row,
    ''' the fields keep their earlier values. Each NULL column falls back to its default, e.g. a
    ''' NULL Brightness gives -32.
    ''' </summary>
    Public Function Load(ByVal CameraID As Long, Optional ByVal connstring As String = "") As Boolean
        Dim reader As SqlDataReader
        Dim retvalue As Boolean = False
        Dim C As String = "sp_CM_VideoSettings_Get " & CameraID

        reader = DB.VIExecuteReader(C, connstring)
        ' A Nothing result means failure, and its error is kept in Ex.
        If Not reader Is Nothing Then
            If reader.Read Then

                retvalue = True
                m_CameraID = CameraID
                ' IIf evaluates both branches before choosing and returns Object, which is
                ' converted to Short on assignment.
                m_Hue = IIf(IsDBNull(reader("Hue")), defaultHue, reader("Hue"))
                m_Brightness = IIf(IsDBNull(reader("Brightness")), defaultBrightness, reader("Brightness"))
                m_Contrast = IIf(IsDBNull(reader("Contrast")), defaultContrast, reader("Contrast"))
                m_Saturation = IIf(IsDBNull(reader("Saturation")), defaultSaturation, reader("Saturation"))
                m_Red = IIf(IsDBNull(reader("Red")), defaultRed, reader("Red"))
                m_Blue = IIf(IsDBNull(reader("Blue")), defaultBlue, reader("Blue"))
                m_Green = IIf(IsDBNull(reader("Green")), defaultGreen, reader("Green"))
                m_Sharpness = IIf(IsDBNull(reader("Sharpness")), defaultSharpness, reader("Sharpness"))
            End If
            reader.Close()
        Else
            m_Ex = DB.ex
        End If
        Return retvalue
    End Function
    ''' <summary>
    ''' Reads hue, brightness, contrast, saturation and sharpness from the USBCamera row whose
    ''' UsbCameraID matches. The ID is stored even when the read fails. It returns True only if all
    ''' five values are read; red, blue and green are not touched.
    ''' </summary>
    Public Function LoadUSB(ByVal CameraID As Long, Optional ByVal connstring As String = "") As Boolean
        m_CameraID = CameraID
        Dim C As String
        Dim ds As DataSet
        Dim retvalue As Boolean
        C = "select * from USBCamera where UsbCameraID=" & CameraID
        ds = DB.VIExecuteDateset(C, "USBCamera", connstring)
        If Not (ds Is Nothing) Then
            Try
                m_Hue = ds.Tables(0).Rows(0)("Hue")
                m_Brightness = ds.Tables(0).Rows(0)("Brightness")
                m_Contrast = ds.Tables(0).Rows(0)("Contrast")
                m_Saturation = ds.Tables(0).Rows(0)("Saturation")
                m_Sharpness = ds.Tables(0).Rows(0)("Sharpness")
                retvalue = True
            Catch er As Exception
                m_Hue = &H80
                m_Brightness = &H80
                m_Contrast = &H80
                m_Saturation = &H80
                m_Sharpness = &H80
            End Try
        Else
            ' With no dataset the same &H80 values are used, and Ex is not set.
            m_Hue = &H80
            m_Brightness = &H80
            m_Contrast = &H80
            m_Saturation = &H80
            m_Sharpness = &H80

        End If
        Return retvalue
    End Function
    ''' <summary>
    ''' True only when hue, brightness, contrast, saturation, red, blue and sharpness all equal
    ''' their defaults. And evaluates every comparison.
    ''' </summary>
    Public Function DefaultSetting() As Boolean
        If m_Hue = defaultHue And _
                m_Brightness = defaultBrightness And _
                m_Contrast = defaultContrast And _
                m_Saturation = defaultSaturation And _
                m_Red = defaultRed And m_Blue = defaultBlue And _
                m_Sharpness = defaultSharpness Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' After Reset, DefaultSetting returns True.
    ''' </summary>
    Public Sub Reset()
        m_Hue = defaultHue
        m_Brightness = defaultBrightness
        m_Contrast = defaultContrast
        m_Saturation = defaultSaturation
        m_Red = defaultRed
        m_Blue = defaultBlue
        m_Green = defaultGreen
        m_Sharpness = defaultSharpness
    End Sub

    ''' <summary>
    ''' Writes all eight values to the CM_Cameras row for m_CameraID, building the statement by
    ''' concatenating the numbers, e.g. the default brightness appears as "Brightness = -32". If no
    ''' load has run, m_CameraID is 0. Returns True when DB.VIExecuteSQL returns True.
    ''' </summary>
    Public Function AutoUpdate(Optional ByVal connstring As String = "") As Boolean

        Dim retvalue As Boolean = False
        Dim C As String = "UPDATE CM_Cameras SET Hue = " & m_Hue & ", Brightness = " & m_Brightness & ", Saturation = " & m_Saturation & ", Contrast = " & m_Contrast & ",Red = " & m_Red & ", Blue = " & m_Blue & ", Green = " & m_Green & ", Sharpness = " & m_Sharpness & " where CameraID = " & m_CameraID
        If DB.VIExecuteSQL(C, CommandType.Text, connstring) Then
            retvalue = True
        Else
            m_Ex = DB.ex
        End If
        Return retvalue
    End Function
    ''' <summary>
    ''' Writes the five USB values to USBCamera for m_CameraID. The function result stays at its
    ''' default of False unless the statement succeeds; on failure DB.ex is copied into Ex.
    ''' </summary>
    Public Function AutoUpdateUSB(Optional ByVal connstring As String = "") As Boolean
        Dim C As String
        C = "Update USBCamera set Hue = " & m_Hue & ", Brightness = " & m_Brightness & ", Saturation = " & m_Saturation & ", Contrast = " & m_Contrast & ", Sharpness = " & m_Sharpness & " where UsbCameraID = " & m_CameraID
        If DB.VIExecuteSQL(C, CommandType.Text, connstring) Then
            AutoUpdateUSB = True
        Else
            m_Ex = DB.ex
        End If

    End Function
End Class
