' Navigation panel subclass that keeps a load-directly flag, true by default, behind a plain
' read/write property; its designer setup only sets the control name.
Imports VI = Elvivex
Imports [LIB] = Elvivex.UI
Imports RES = MonitorStation.My.Resources

Public Class Navigation_ViewSpecial: Inherits [LIB].NavigationPanel

   Private m_iLastCount As Int32 = 0
   Private m_bLoadDirectly As Boolean = True

   Public Property LoadDirectly() As Boolean
      Get
         Return m_bLoadDirectly
      End Get
      Set(ByVal value As Boolean)
         m_bLoadDirectly = value
      End Set
   End Property

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Navigation_ViewSpecial
        '
        Me.Name = "Navigation_ViewSpecial"
        Me.ResumeLayout(False)

    End Sub

End Class
