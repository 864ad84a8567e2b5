' Drives a native renderer from VIDShow.dll that displays frames in a window. The first Draw that
' passes its checks does the full start-up: it creates the renderer, binds it to the handle passed
' as hdc, sets the display rectangle, and initialises it with the frame format given to the
' constructor. It then queues the image and starts the renderer. Later Draw calls only move the
' rectangle when it changes and queue the next image. Close resets the renderer, so the next Draw
' repeats the start-up sequence.
Imports System.Runtime.InteropServices
Public Class VIDShow
    <DllImport("VIDShow.dll")> _
    Private Shared Function VIDShowCreate() As UInt32
    End Function
    <DllImport("VIDShow.dll", EntryPoint:="VIDShowInit")> _
    Private Shared Function InitVIDShow(ByVal lHandle As UInt32, ByVal nFPS As Int32, ByVal nWidth As Int32, _
        ByVal nHeight As Int32, ByVal dwFourCC As Int32, ByVal bppSource As Int32, ByVal nCameraID As Int32) As Int32
    End Function
    <DllImport("VIDShow.dll", EntryPoint:="VIDShowReset")> _
    Private Shared Function ResetVIDShow(ByVal lHandle As UInt32) As Int32
    End Function
    <DllImport("VIDShow.dll", EntryPoint:="VIDShowRun")> _
    Private Shared Function RunVIDShow(ByVal lHandle As UInt32) As Int32
    End Function
    <DllImport("VIDShow.dll", EntryPoint:="VIDShowSetVideoWindow")> _
    Private Shared Function SetVideoWindow(ByVal lHandle As UInt32, ByVal hVideoWindow As Int32) As Int32
    End Function
    <DllImport("VIDShow.dll")> _
    Private Shared Function VIDShowSetWindowPos(ByVal lHandle As UInt32, ByVal nX As Int32, ByVal nY As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32) As Int32
    End Function
    ''' <summary>
    ''' Two declarations of VIDShowAddImage: the image as an unmanaged address, or as a managed Byte
    ''' array.
    ''' </summary>
    <DllImport("VIDShow.dll", EntryPoint:="VIDShowAddImage")> _
        Private Shared Function AddImage(ByVal lHandle As UInt32, ByVal pBuffer As Int32, ByVal dwSize As Int32) As Boolean
    End Function
    <DllImport("VIDShow.dll", EntryPoint:="VIDShowAddImage")> _
        Private Shared Function AddImage(ByVal lHandle As UInt32, ByVal pBuffer As Byte(), ByVal dwSize As Int32) As Boolean
    End Function
    ''' <summary>
    ''' Handle the renderer is bound to. Once it is set, Draw ignores calls that pass any other
    ''' handle.
    ''' </summary>
    Public m_ControlHandle As Int32
    Public m_Initialized As Boolean
    Public m_FrameWidth As Int32
    Public m_FrameHeight As Int32
    Public m_VideoFourCC As Int32
    Public m_VideoBPP As Int32
    Public m_Handle As UInt32
    Public m_FrameRate As Int32

    Private m_DisplayLeft As Int32
    Private m_DisplayTop As Int32
    Private m_DisplayWidth As Int32
    Private m_DisplayHeight As Int32
    ''' <summary>
    ''' Only stores the frame format, which is used at initialisation. Nothing native is created
    ''' until the first Draw.
    ''' </summary>
    Sub New(ByVal lWidth As Int32, ByVal lHeight As Int32, ByVal lFourCC As Int32, ByVal lBitCount As Int32, ByVal lFrameRate As Int32)
        m_FrameWidth = lWidth
        m_FrameHeight = lHeight
        m_VideoFourCC = lFourCC
        m_VideoBPP = lBitCount
        m_FrameRate = lFrameRate
    End Sub
    ''' <summary>
    ''' Queues biSizeImage bytes at ImagePtr for display in the rectangle xDst, yDst, dxDst, dyDst.
    ''' It returns False without doing anything when the pointer, handle, width or height is zero,
    ''' or when hdc differs from the handle already bound. Otherwise it returns True.
    ''' </summary>
    Public Function Draw(ByVal ImagePtr As Int32, ByVal biSizeImage As Int32, ByVal hdc As Int32, ByVal xDst As Int32, ByVal yDst As Int32, ByVal dxDst As Int32, ByVal dyDst As Int32) As Boolean
        If ImagePtr = 0 Then
            Exit Function
        End If
        If hdc = 0 Then
            Exit Function
        End If
        If dxDst = 0 Then
            Exit Function
        End If
        If dyDst = 0 Then
            Exit Function
        End If

        Try
            Dim retvalue As Int32
            ' A different handle is accepted only while no handle is bound yet.
            If m_ControlHandle <> hdc Then
                If m_ControlHandle = 0 Then

                Else
                    Exit Function
                End If

            End If
            If Not m_Initialized Then
                m_ControlHandle = hdc
                m_Handle = VIDShowCreate()
                retvalue = SetVideoWindow(m_Handle, m_ControlHandle)
            End If
            ' The position is sent only when the rectangle changes. The cached values start at
            ' zero, so the first Draw with a nonzero size always sends it.
            If m_DisplayLeft <> xDst OrElse m_DisplayTop <> yDst OrElse m_DisplayWidth <> dxDst OrElse m_DisplayHeight <> dyDst Then
                m_DisplayLeft = xDst
                m_DisplayTop = yDst
                m_DisplayWidth = dxDst
                m_DisplayHeight = dyDst
                retvalue = VIDShowSetWindowPos(m_Handle, xDst, yDst, dxDst, dyDst)
            End If


            ' Init comes after the window has been set and positioned, and Run comes only after
            ' the first image has been queued.
            If Not m_Initialized Then
                retvalue = InitVIDShow(m_Handle, m_FrameRate, m_FrameWidth, m_FrameHeight, m_VideoFourCC, m_VideoBPP, 0)
            End If
            retvalue = AddImage(m_Handle, ImagePtr, biSizeImage)

            If Not m_Initialized Then
                retvalue = RunVIDShow(m_Handle)
                m_Initialized = True
            End If
            Draw = True
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Same sequence as the address overload, with the image held in a managed Byte array.
    ''' </summary>
    Public Function Draw(ByVal ImagePtr As Byte(), ByVal biSizeImage As Int32, ByVal hdc As Int32, ByVal xDst As Int32, ByVal yDst As Int32, ByVal dxDst As Int32, ByVal dyDst As Int32) As Boolean
        If ImagePtr Is Nothing Then
            Exit Function
        End If

        If hdc = 0 Then
            Exit Function
        End If
        If dxDst = 0 Then
            Exit Function
        End If
        If dyDst = 0 Then
            Exit Function
        End If

        Try
            Dim retvalue As Int32
            If m_ControlHandle <> hdc Then
                If m_ControlHandle = 0 Then

                Else
                    Exit Function
                End If

            End If
            If Not m_Initialized Then
                m_ControlHandle = hdc
                m_Handle = VIDShowCreate()
                retvalue = SetVideoWindow(m_Handle, m_ControlHandle)
            End If
            If m_DisplayLeft <> xDst OrElse m_DisplayTop <> yDst OrElse m_DisplayWidth <> dxDst OrElse m_DisplayHeight <> dyDst Then
                m_DisplayLeft = xDst
                m_DisplayTop = yDst
                m_DisplayWidth = dxDst
                m_DisplayHeight = dyDst
                retvalue = VIDShowSetWindowPos(m_Handle, xDst, yDst, dxDst, dyDst)
            End If


            If Not m_Initialized Then
                retvalue = InitVIDShow(m_Handle, m_FrameRate, m_FrameWidth, m_FrameHeight, m_VideoFourCC, m_VideoBPP, 0)
            End If
            retvalue = AddImage(m_Handle, ImagePtr, biSizeImage)

            If Not m_Initialized Then
                retvalue = RunVIDShow(m_Handle)
                m_Initialized = True
            End If
            Draw = True
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Resets the renderer and clears m_Initialized, so the next Draw creates a new renderer.
    ''' Zeroing m_DisplayWidth forces that Draw to send the position again. m_ControlHandle is kept,
    ''' so the next Draw must pass the same handle.
    ''' </summary>
    Public Sub Close()
        If Not m_Handle.Equals(UInteger.Parse(0)) Then
            ResetVIDShow(m_Handle)
            m_Initialized = False
            m_DisplayWidth = 0
        End If

    End Sub
End Class
