''' <summary>
''' Cameras is an ordered collection of Camera objects, looked up by camera number or id and counted
''' by active and display state. Add appends and records failures in Ex instead of throwing.
''' ExchangeLocation swaps two cameras' positions in the list. The active counts are recomputed from
''' the list on every read.
''' </summary>
Public Class Cameras
    Inherits CollectionBase
    Private m_Ex As Exception
    Private m_ActiveCount As Short
    Function ExchangeLocation(ByVal c1 As Short, ByVal c2 As Short) As Boolean
        Dim c As Camera
        Dim k1 As Short = -1
        Dim k2 As Short = -1
        ' Swapping a camera with itself is treated as nothing to do and returns False.
        If c1 = c2 Then Return False 'no need to change nothing
        Dim cam1 As Camera = Nothing
        Dim cam2 As Camera = Nothing
        For i As Short = 0 To Me.List.Count - 1
            c = Me.List.Item(i)
            If c.CameraNumber = c1 Then
                k1 = i
                cam1 = c
            End If
            ' Both tests run for every item. If numbers repeat, the last match wins.
            If c.CameraNumber = c2 Then
                k2 = i
                cam2 = c
            End If
        Next
        If k2 > -1 And k1 > -1 Then
            'both are present so we switch
            If k2 > k1 Then
                Me.List.RemoveAt(k2)
                Me.List.RemoveAt(k1)
                Me.List.Insert(k1, cam2)
                Me.List.Insert(k2, cam1)
            Else
                Me.List.RemoveAt(k1)
                Me.List.RemoveAt(k2)
                Me.List.Insert(k2, cam1)
                Me.List.Insert(k1, cam2)

            End If
            Return True
        End If
        Return False
    End Function
    Public Property Ex() As Exception
        Get
            Return m_Ex
        End Get
        Set(ByVal Value As Exception)
            m_Ex = Value
        End Set
    End Property
    Public Function GetCamera(ByVal camNumber As Short) As Camera
        Dim i As Integer
        For i = 0 To Me.List.Count - 1
            Dim c As Camera
            c = Me.List(i)
            If c.CameraNumber = camNumber Then Return c
        Next
        Return Nothing
    End Function

    Public Function GetCameraByID(ByVal camID As Short) As Camera
        Dim i As Integer
        For i = 0 To Me.List.Count - 1
            Dim c As Camera
            c = Me.List(i)
            If c.CameraID = camID Then Return c
        Next
        Return Nothing
    End Function

    Public Overloads ReadOnly Property Item(ByVal index As Integer) As Camera
        Get
            ' An index at or past the end returns Nothing. A negative index still reaches
            ' List.Item, which throws ArgumentOutOfRangeException.
            If Me.List.Count <= index Then Return Nothing

            Return CType(Me.List.Item(index), Camera)
        End Get

    End Property
    Public Property ActiveCount() As Short
        Get
            ' The count is rebuilt from the list on each read. The setter's field is not consulted
            ' here.
            Dim c As Camera
            Dim i As Integer
            Dim intActiveCount As Short = 0
            For i = 0 To Me.List.Count - 1
                c = Me.List(i)
                If Not c Is Nothing Then
                    If c.Active = True Then
                        intActiveCount = intActiveCount + 1
                    End If
                End If
            Next

            Return intActiveCount
        End Get
        Set(ByVal Value As Short)

            m_ActiveCount = Value
        End Set
    End Property
    Public Property ActiveDisplayCount() As Short
        Get
            Dim c As Camera
            Dim i As Integer
            Dim intActiveCount As Short = 0
            For i = 0 To Me.List.Count - 1
                c = Me.List(i)
                If Not c Is Nothing Then
                    ' Counts cameras that are both active and not hidden.
                    If c.Active = True And c.Hidden = False Then
                        intActiveCount = intActiveCount + 1
                    End If
                End If

            Next
            Return intActiveCount
        End Get
        Set(ByVal Value As Short)
            m_ActiveCount = Value
        End Set
    End Property
    Public Function Add(ByVal c As Camera) As Boolean
        Dim rtn As Boolean = False
        Try

            Me.List.Add(c)
            If c.Active = True Then
                m_ActiveCount += 1
            End If
            rtn = True
        Catch ex As Exception
            ' Any failure from the list or from reading c.Active is stored in Ex, and False is
            ' returned.
            m_Ex = ex
        End Try
        Return rtn
    End Function

End Class
