Namespace MDIPanels
  <Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
  Partial Class MDIPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      If (ParentForm IsNot Nothing) AndAlso (ParentForm.ActiveMDIPanel Is Me) Then
        ParentForm.ActiveMDIPanel = Nothing
      End If

      If disposing Then
        If Not (components Is Nothing) Then
          components.Dispose()
        End If
      End If
      MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      SuspendLayout()
      '
      'Panel
      '
      BackColor = System.Drawing.Color.AliceBlue
      Name = "Panel"
      Size = New System.Drawing.Size(649, 330)
      ResumeLayout(False)

    End Sub

  End Class
End Namespace
