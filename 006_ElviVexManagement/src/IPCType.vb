''' <summary>
''' Describes one IP camera model's capabilities, loaded from a database row by type ID. Load runs a
''' stored procedure and copies the row's text, on/off flags and number ranges into private fields.
''' It then branches on the type key to set values that no column supplies here: the preset and
''' PTZ-center flags, the default recording file format and the raw RGB setting. For many keys the
''' preset flags copy IsPTZ, so a model without PTZ gets no preset actions. Audio support is also
''' worked out from the key, by chkIsAudio at the end of Load. IsPTZ, IsPreset, IsPresetAdd,
''' IsPresetDelete, IsPTZCenter, RGBRaw and DefaultIPFileFormat have no setters, so only Load
''' changes them.
''' </summary>
Public Class IPCType

    ''' <summary>
    ''' Load sets this from its argument rather than from a column of the row.
    ''' </summary>
    Private m_TypeID As Integer
    Private m_Description As String
    Private m_TypeKey As String
    Private m_URL As String
    Private m_AdminURL As String
    Private m_isPTZ As Boolean
    Private m_isPTZSimple As Boolean
    Private m_isPTZHome As Boolean
    Private m_isZoom As Boolean
    Private m_isFocus As Boolean
    Private m_isShutter As Boolean
    Private m_isFrameRate As Boolean
    Private m_isShowText As Boolean
    Private m_isShowClock As Boolean
    Private m_isActiveXControl As Boolean
    Private m_minCameraNumber As Integer
    Private m_maxCameraNumber As Integer
    Private m_minPresetNumber As Integer
    Private m_maxPresetNumber As Integer
    Private m_IsResolution As Boolean
    Private m_IsQuality As Boolean
    ''' <summary>
    ''' This field and the three below are read from no column. Only the type-key branch in Load
    ''' assigns them, and Load never resets them first. A key that doesn't assign one keeps whatever
    ''' value it already held, which is False on a new instance.
    ''' </summary>
    Private m_IsPreset As Boolean
    Private m_IsPTZCenter As Boolean
    Private m_IsPresetDelete As Boolean
    Private m_IsPresetAdd As Boolean
    ''' <summary>
    ''' Load resets this to False whenever it gets a reader. Only the "infinova" key sets it to
    ''' True.
    ''' </summary>
    Private m_IsPreAllocatedPreset As Boolean

    ''' <summary>
    ''' chkIsAudio recomputes this from the type key at the end of every Load, even when no row was
    ''' read.
    ''' </summary>
    Private m_isAudio As Boolean
    ''' <summary>
    ''' Each Load that gets a reader starts this at WMV before the key branch, and many keys then
    ''' switch it to MJPEG.
    ''' </summary>
    Private m_DefaultIPFileType As VI.IPFileFormat
    ''' <summary>
    ''' Load does not reset this. It is set to True for the Canon keys, "dlink1110" and
    ''' "videolarmrhw7cn9", and explicitly to False for a few other keys.
    ''' </summary>
    Private m_RGBRaw As Boolean
    Public ReadOnly Property RGBRaw() As Boolean
        Get
            Return m_RGBRaw
        End Get
    End Property
    Public ReadOnly Property DefaultIPFileFormat() As VI.IPFileFormat
        Get
            Return m_DefaultIPFileType
        End Get
    End Property
    Public Property IsResolution() As Boolean
        Get
            Return m_IsResolution
        End Get
        Set(ByVal value As Boolean)
            m_IsResolution = value
        End Set
    End Property
    Public Property IsQuality() As Boolean
        Get
            Return m_IsQuality
        End Get
        Set(ByVal value As Boolean)
            m_IsQuality = value
        End Set
    End Property

    Public Property TypeID() As Integer
        Get
            Return m_TypeID
        End Get
        Set(ByVal Value As Integer)
            m_TypeID = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Public Property TypeKey() As String
        Get
            Return m_TypeKey
        End Get
        Set(ByVal Value As String)
            m_TypeKey = Value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return m_URL
        End Get
        Set(ByVal Value As String)
            m_URL = Value
        End Set
    End Property

    Public Property AdminURL() As String
        Get
            Return m_AdminURL
        End Get
        Set(ByVal Value As String)
            m_AdminURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the isPTZ column. The key branch in Load reads it to decide the preset flags.
    ''' </summary>
    Public ReadOnly Property IsPTZ() As Boolean
        Get
            Return m_isPTZ
        End Get
    End Property
    Public ReadOnly Property IsPreset() As Boolean
        Get
            Return m_IsPreset
        End Get
    End Property
    Public ReadOnly Property IsPresetDelete() As Boolean
        Get
            Return m_IsPresetDelete
        End Get
    End Property
    Public ReadOnly Property IsPresetAdd() As Boolean
        Get
            Return m_IsPresetAdd
        End Get
    End Property
    Public ReadOnly Property IsPTZCenter() As Boolean
        Get
            Return m_IsPTZCenter
        End Get
    End Property
    Public Property isPTZSimple() As Boolean
        Get
            Return m_isPTZSimple
        End Get
        Set(ByVal value As Boolean)
            m_isPTZSimple = value
        End Set
    End Property
    Public Property isPTZHome() As Boolean
        Get
            Return m_isPTZHome
        End Get
        Set(ByVal value As Boolean)
            m_isPTZHome = value
        End Set
    End Property
    Public Property isZoom() As Boolean
        Get
            Return m_isZoom
        End Get
        Set(ByVal value As Boolean)
            m_isZoom = value
        End Set
    End Property
    Public Property isFocus() As Boolean
        Get
            Return m_isFocus
        End Get
        Set(ByVal value As Boolean)
            m_isFocus = value
        End Set
    End Property

    Public Property isShutter() As Boolean
        Get
            Return m_isShutter
        End Get
        Set(ByVal value As Boolean)
            m_isShutter = value
        End Set
    End Property
    Public Property isFrameRate() As Boolean
        Get
            Return m_isFrameRate
        End Get
        Set(ByVal value As Boolean)
            m_isFrameRate = value
        End Set
    End Property
    Public Property isShowText() As Boolean
        Get
            Return m_isShowText
        End Get
        Set(ByVal value As Boolean)
            m_isShowText = value
        End Set
    End Property
    Public Property isShowClock() As Boolean
        Get
            Return m_isShowClock
        End Get
        Set(ByVal value As Boolean)
            m_isShowClock = value
        End Set
    End Property

    Public Property isActiveXControl() As Boolean
        Get
            Return m_isActiveXControl
        End Get
        Set(ByVal value As Boolean)
            m_isActiveXControl = value
        End Set
    End Property
    ''' <summary>
    ''' Both ends of this range come straight from the row. Nothing here checks that the minimum is
    ''' at most the maximum.
    ''' </summary>
    Public Property minCameraNumber() As Integer
        Get
            Return m_minCameraNumber
        End Get
        Set(ByVal value As Integer)
            m_minCameraNumber = value
        End Set
    End Property
    Public Property maxCameraNumber() As Integer
        Get
            Return m_maxCameraNumber
        End Get
        Set(ByVal value As Integer)
            m_maxCameraNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Like the camera range, this preset range is taken from the row without checks.
    ''' </summary>
    Public Property minPresetNumber() As Integer
        Get
            Return m_minPresetNumber
        End Get
        Set(ByVal value As Integer)
            m_minPresetNumber = value
        End Set
    End Property
    Public Property maxPresetNumber() As Integer
        Get
            Return m_maxPresetNumber
        End Get
        Set(ByVal value As Integer)
            m_maxPresetNumber = value
        End Set
    End Property

    ''' <summary>
    ''' The setter overrides the value from Load, but the next Load that gets a reader puts it back
    ''' to False.
    ''' </summary>
    Public Property IsPreAllocatedPreset() As Boolean
        Get
            Return m_IsPreAllocatedPreset
        End Get
        Set(ByVal value As Boolean)
            m_IsPreAllocatedPreset = value
        End Set
    End Property
    ''' <summary>
    ''' A value set here lasts only until the next Load, which recomputes it through chkIsAudio.
    ''' </summary>
    Public Property isAudio() As Boolean
        Get
            Return m_isAudio
        End Get
        Set(ByVal value As Boolean)
            m_isAudio = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only when a reader comes back and has at least one row. The connection string
    ''' goes to DB.VIExecuteReader unchanged. Of the result, only the first row is used.
    ''' </summary>
    Public Overloads Function Load(ByVal lTypeID As Long, Optional ByVal constring As String = "") As Boolean
        Dim bResult As Boolean = False
        Dim dataReader As SqlClient.SqlDataReader
        Dim strSQL As String

        ' The ID is joined as text onto the procedure call, so an ID of 12 produces
        ' "usp_IPCType_Get 12".
        strSQL = "usp_IPCType_Get " & lTypeID
        dataReader = DB.VIExecuteReader(strSQL, constring)

        ' With no reader, every field keeps its value except m_isAudio, which is still recomputed
        ' below, and the result is False.
        If dataReader IsNot Nothing Then
            ' With no row, bResult stays False. The key branch below still runs, using whatever
            ' m_TypeKey this instance already held.
            If dataReader.Read() Then
                ' CInt narrows the Long argument and throws OverflowException if it is outside the
                ' Integer range. The query has already run by that point.
                m_TypeID = CInt(lTypeID)

                ' Format with an empty format string turns the column value into its plain string
                ' form.
                m_TypeKey = Format(dataReader.Item("TypeKey"), "")
                m_Description = Format(dataReader.Item("Description"), "")
                m_URL = Format(dataReader.Item("URL"), "")
                m_AdminURL = Format(dataReader.Item("AdminURL"), "")

                ' CBool and CInt throw on a DBNull value. Every column read from here down must be
                ' non-null for Load to finish.
                m_isPTZ = CBool(dataReader.Item("isPTZ"))
                m_isPTZSimple = CBool(dataReader.Item("isPTZSimple"))
                m_isPTZHome = CBool(dataReader.Item("isPTZHome"))
                m_isZoom = CBool(dataReader.Item("isZoom"))
                m_isFocus = CBool(dataReader.Item("isFocus"))
                m_isShutter = CBool(dataReader.Item("isShutter"))
                m_isFrameRate = CBool(dataReader.Item("isFrameRate"))
                m_isShowText = CBool(dataReader.Item("isShowText"))
                m_isShowClock = CBool(dataReader.Item("isShowClock"))

                m_isActiveXControl = CBool(dataReader.Item("isActiveXControl"))
                m_minCameraNumber = CInt(dataReader.Item("minCameraNumber"))
                m_maxCameraNumber = CInt(dataReader.Item("maxCameraNumber"))
                m_minPresetNumber = CInt(dataReader.Item("minPresetNumber"))
                m_maxPresetNumber = CInt(dataReader.Item("maxPresetNumber"))

                m_IsResolution = CBool(dataReader.Item("IsResolution"))
                m_IsQuality = CBool(dataReader.Item("IsQuality"))
                ' Success is recorded only after every column has been read and converted.
                bResult = True
            End If

            ' The reader is closed before the key branch, which uses only fields already copied.
            dataReader.Close()
            dataReader = Nothing

            ' These defaults are applied before the branch. A key that no Case lists ends up with
            ' WMV and no pre-allocated presets, and its other derived flags are left as they were.
            m_DefaultIPFileType = VI.IPFileFormat.WMV
            m_IsPreAllocatedPreset = False
            ' Select Case takes only the first Case that lists the key, so a key named in more
            ' than one Case gets just that first Case's settings. For example, "vivotekpt3112"
            ' with isPTZ True matches the Case at 356 and ends with IsPreset and IsPTZCenter True,
            ' add and delete False, and MJPEG.
            Select Case m_TypeKey
                Case "axisptz", "axis205", "axis206", "axis206m",
                     "axis207", "axis210", "axis2100", "axis211", "axis2110", "axis2120",
                     "axis213", "axis214", "axis2130", "axis221", "axis231d", "axis232d",
                     "axis212", "axis211a"
                    ' For these Axis keys the four preset flags copy IsPTZ: a PTZ row turns all
                    ' four on and a non-PTZ row turns them all off.
                    m_IsPreset = IsPTZ
                    m_IsPTZCenter = IsPTZ
                    m_IsPresetAdd = IsPTZ
                    m_IsPresetDelete = IsPTZ

                ' The empty Cases from here on match their keys but change nothing. These models
                ' keep the WMV default and leave the preset and RGB fields as they were.
                Case "axis2420"

                Case "axis2400"

                Case "axis2401"

                Case "axis2411"

                Case "axis241"

                Case "axis241q"

                Case "toshibaikwb21a", "toshibaikwb15a"
                    m_IsPreset = IsPTZ
                    m_IsPresetAdd = IsPTZ
                    m_IsPresetDelete = IsPTZ
                    m_IsPTZCenter = IsPTZ

                Case "toshibaikwb02a"

                Case "toshibaikwr01a"

                Case "toshibaikwbx1a"

                Case "toshibaikwb01a"

                Case "toshibaikwb11a"

                Case "jvcvnc10", "jvcvnc30", "jvcvnc215"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG

                Case "panasonickxhcm", "panasonicblc30a", "panasonicblc10a", "panasonickxhcm280", "panasonicbbhcm515a"
                    m_IsPreset = IsPTZ
                    m_IsPresetAdd = IsPTZ
                    m_IsPresetDelete = IsPTZ
                    m_IsPTZCenter = IsPTZ

                Case "panasonicwvns202"
                    m_IsPreset = IsPTZ
                    m_IsPresetAdd = IsPTZ
                    m_IsPresetDelete = IsPTZ
                    m_IsPTZCenter = IsPTZ

                ' Only preset recall follows IsPTZ for this model. Adding and deleting presets and
                ' PTZ centering are forced off even on a PTZ camera.
                Case "panasonicwvns324"
                    m_IsPreset = IsPTZ
                    m_IsPresetAdd = False
                    m_IsPresetDelete = False
                    m_IsPTZCenter = False
                ' These keys get preset recall and centering from IsPTZ, never preset add or
                ' delete, and MJPEG.
                Case "vivotekvs2403", "vivotekpt3xxx", "vivotekpt3112", "vivotekpt3113", "vivotekpt3114", "vivotekvs3102",
                     "vivotekpt6xxx", "vivotekpt6112", "vivotekpt6114", "vivotekpt7xxx", "vivotekpt7135", "Vivotekpt7137",
                     "vivotekvs7100", "dlink6620", "dlink5300"
                    m_IsPreset = IsPTZ
                    m_IsPTZCenter = IsPTZ
                    m_IsPresetAdd = False
                    m_IsPresetDelete = False
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                Case "sonysncrz30"
                    m_IsPreset = IsPTZ
                    m_IsPTZCenter = IsPTZ
                    m_IsPresetAdd = IsPTZ
                    m_IsPresetDelete = IsPTZ
                ' These two keys do not assign IsPTZCenter, so it keeps its earlier value.
                Case "sonysncm3", "sonysncrz25"
                    m_IsPreset = IsPTZ
                    m_IsPresetAdd = IsPTZ
                    m_IsPresetDelete = IsPTZ
                Case "sonysncrz50"
                    m_IsPreset = IsPTZ
                    m_IsPresetAdd = IsPTZ
                    m_IsPresetDelete = IsPTZ
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG

                ' Same preset pattern as "panasonicwvns324", with MJPEG as the default format
                ' added.
                Case "linksyswvc200"
                    m_IsPreset = IsPTZ
                    m_IsPTZCenter = False
                    m_IsPresetAdd = False
                    m_IsPresetDelete = False
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG

                ' Each Canon key selects MJPEG and turns RGBRaw on.
                Case "canonvb101"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = True

                Case "canonvb150"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = True
                Case "canonvbc10"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = True
                Case "canonvbc50"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = True
                Case "canonvcc50"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = True

                Case "dlink1000"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG

                ' This key turns on RGBRaw but keeps the WMV default format.
                Case "dlink1110"
                    m_RGBRaw = True

                Case "dlink2000", "dlink2100", "dlink3220", "dlink3420"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG

                Case "dlink5300", "dlink6620"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                Case "vivotekip2xxx", "vivotekip2112", "vivotekip2121"

                    m_DefaultIPFileType = VI.IPFileFormat.WMV

                Case "vivotekvs2402"
                    m_DefaultIPFileType = VI.IPFileFormat.WMV
                Case "vivotekvs2403"
                    m_DefaultIPFileType = VI.IPFileFormat.WMV
                Case "vivotekip3xxx", "vivotekip3111", "vivotekip3112", "vivotekip3132", "vivotekip3135",
                     "vivotekvs3100", "vivotekvs3101", "vivotekpt3xxx", "vivotekpt3112", "vivotekpt3113",
                     "vivotekpt3114", "vivotekvs3102"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG

                Case "vivotekip6xxx", "vivotekip6114", "vivotekip6112", "vivotekip6117", "vivotekpt6xxx", "vivotekpt6112", "vivotekpz6114"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                Case "vivotekfd61x1v", "vivotekfd61x2v"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG

                Case "vivotekip7xxx", "vivotekip7135", "Vivotekip7137", "vivotekpt7xxx", "vivotekpt7135", "Vivotekpt7137"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                Case "moxavport3310"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                Case "trendnettvip201"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                Case "trendnettvip100"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                Case "udtipxddk1000"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG

                ' WMV is assigned explicitly here, which matches the default set before the
                ' branch. RGBRaw is turned on.
                Case "videolarmrhw7cn9"
                    m_IsPreset = IsPTZ
                    m_IsPresetAdd = False
                    m_IsPresetDelete = False
                    m_IsPTZCenter = False
                    m_DefaultIPFileType = VI.IPFileFormat.WMV
                    m_RGBRaw = True

                ' RGBRaw is set to False explicitly, clearing any value left over from an earlier
                ' Load of this instance.
                Case "arecontav3100", "arecontav3130", "arecontav", "arecontav8360"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = False

                ' Preset add and delete are on whether or not the camera is PTZ, while IsPreset
                ' still follows IsPTZ. This is the only key that turns on IsPreAllocatedPreset.
                ' IsPTZCenter is not assigned.
                Case "infinova"
                    m_IsPreset = IsPTZ
                    m_IsPresetAdd = True
                    m_IsPresetDelete = True
                    m_IsPreAllocatedPreset = True
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = False
                Case "clairvoyantc1060", "clairvoyantc1002", "clairvoyant1001"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = False
                Case "actixxxx"
                    m_DefaultIPFileType = VI.IPFileFormat.MJPEG
                    m_RGBRaw = False

            End Select

        End If

        ' This runs on every path, successful or not, using m_TypeKey as it stands at this point.
        m_isAudio = chkIsAudio()

        Return bResult
    End Function

    ''' <summary>
    ''' Public and callable at any time. The result depends only on the current m_TypeKey, and this
    ''' method does not store it; Load does that.
    ''' </summary>
    Public Function chkIsAudio() As Boolean
        Dim res As Boolean
        Select Case m_TypeKey
            ' Only these keys report audio. Any other key, including an unset one, gives False;
            ' for example "axis214" gives True and "axis2130" gives False.
            Case "axis211a", "axis214", "axis212", "axis2100", "axis2110", "axis2120", "axis213", "vivotekpt3112"
                res = True
            Case Else
                res = False
        End Select
        Return res
    End Function

    ''' <summary>
    ''' Returns the description, so any code that shows this object through ToString displays the
    ''' description. It is Nothing until Load reads a row or the property is set.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_Description
    End Function

End Class
