Option Strict On
Option Explicit On

Imports System.Windows.Forms

'''<summary>
'''Summary of FacilityMapNode.
'''</summary>
Public Class FacilityMapNode
    Inherits TreeNode

#Region "Class MemberLevel Variable(s) Declaration"
    ''' <summary>
    ''' Set only in the constructor and exposed read-only, so a node keeps the same map item for
    ''' its whole life.
    ''' </summary>
    Private m_FacilityMapItem As MLFacilityMapItem
#End Region

#Region "Class Initialize/Terminate Method(s)"
    '''<summary>
    '''Summary of New.
    '''</summary>
    Public Sub New(ByVal fm As MLFacilityMapItem, ByVal imgIndex As Integer, ByVal selectImgIndex As Integer)
        'Default instance initilization.
        m_FacilityMapItem = fm
        ' Both values index into the owning TreeView's ImageList. Passing equal values keeps
        ' the icon unchanged when the node is selected.
        ImageIndex = imgIndex
        SelectedImageIndex = selectImgIndex

    End Sub
#End Region

#Region "Class Exposed Property(s)"
    '''<summary>
    '''Summary of FacilityMapItem.
    '''</summary>
    Public ReadOnly Property FacilityMapItem() As MLFacilityMapItem
        Get
            Return Me.m_FacilityMapItem
        End Get
    End Property
#End Region


End Class
