Option Explicit On
Option Strict On

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PhoneEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.lblHome = New System.Windows.Forms.Label()
        Me.lblBusiness = New System.Windows.Forms.Label()
        Me.tbHome = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbBusiness = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbMobile = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbFax = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tbOther = New Global.DorraNex.Common.Controls.SpellCheckTextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblOther = New System.Windows.Forms.Label()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.lblMobile, 0, 2)
        Me.tlpMain.Controls.Add(Me.lblHome, 0, 1)
        Me.tlpMain.Controls.Add(Me.lblBusiness, 0, 0)
        Me.tlpMain.Controls.Add(Me.tbHome, 1, 1)
        Me.tlpMain.Controls.Add(Me.tbBusiness, 1, 0)
        Me.tlpMain.Controls.Add(Me.tbMobile, 1, 2)
        Me.tlpMain.Controls.Add(Me.tbFax, 1, 3)
        Me.tlpMain.Controls.Add(Me.tbOther, 1, 4)
        Me.tlpMain.Controls.Add(Me.lblFax, 0, 3)
        Me.tlpMain.Controls.Add(Me.lblOther, 0, 4)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 6
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Size = New System.Drawing.Size(312, 135)
        Me.tlpMain.TabIndex = 1
        '
        'lblMobile
        '
        Me.lblMobile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.ForeColor = System.Drawing.Color.Black
        Me.lblMobile.Location = New System.Drawing.Point(0, 51)
        Me.lblMobile.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(60, 21)
        Me.lblMobile.TabIndex = 7
        Me.lblMobile.Text = "Mobile:"
        Me.lblMobile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHome
        '
        Me.lblHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.ForeColor = System.Drawing.Color.Black
        Me.lblHome.Location = New System.Drawing.Point(0, 25)
        Me.lblHome.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(60, 21)
        Me.lblHome.TabIndex = 6
        Me.lblHome.Text = "Home:"
        Me.lblHome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBusiness
        '
        Me.lblBusiness.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBusiness.ForeColor = System.Drawing.Color.Black
        Me.lblBusiness.Location = New System.Drawing.Point(0, 0)
        Me.lblBusiness.Margin = New System.Windows.Forms.Padding(0)
        Me.lblBusiness.Name = "lblBusiness"
        Me.lblBusiness.Size = New System.Drawing.Size(60, 20)
        Me.lblBusiness.TabIndex = 5
        Me.lblBusiness.Text = "Business:"
        Me.lblBusiness.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbHome
        '
        Me.tbHome.AcceptsReturn = True
        Me.tbHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbHome.Location = New System.Drawing.Point(60, 25)
        Me.tbHome.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Size = New System.Drawing.Size(252, 21)
        Me.tbHome.TabIndex = 10
        Me.tbHome.UseSpellChecker = False
        Me.tbHome.UseThesaurus = False
        '
        'tbBusiness
        '
        Me.tbBusiness.AcceptsReturn = True
        Me.tbBusiness.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbBusiness.Location = New System.Drawing.Point(60, 0)
        Me.tbBusiness.Margin = New System.Windows.Forms.Padding(0)
        Me.tbBusiness.Name = "tbBusiness"
        Me.tbBusiness.Size = New System.Drawing.Size(252, 20)
        Me.tbBusiness.TabIndex = 1
        Me.tbBusiness.UseSpellChecker = False
        Me.tbBusiness.UseThesaurus = False
        '
        'tbMobile
        '
        Me.tbMobile.AcceptsReturn = True
        Me.tbMobile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMobile.Location = New System.Drawing.Point(60, 51)
        Me.tbMobile.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbMobile.Name = "tbMobile"
        Me.tbMobile.Size = New System.Drawing.Size(252, 21)
        Me.tbMobile.TabIndex = 11
        Me.tbMobile.UseSpellChecker = False
        Me.tbMobile.UseThesaurus = False
        '
        'tbFax
        '
        Me.tbFax.AcceptsReturn = True
        Me.tbFax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbFax.Location = New System.Drawing.Point(60, 77)
        Me.tbFax.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbFax.Name = "tbFax"
        Me.tbFax.Size = New System.Drawing.Size(252, 21)
        Me.tbFax.TabIndex = 12
        Me.tbFax.UseSpellChecker = False
        Me.tbFax.UseThesaurus = False
        '
        'tbOther
        '
        Me.tbOther.AcceptsReturn = True
        Me.tbOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbOther.Location = New System.Drawing.Point(60, 103)
        Me.tbOther.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbOther.Name = "tbOther"
        Me.tbOther.Size = New System.Drawing.Size(252, 21)
        Me.tbOther.TabIndex = 13
        Me.tbOther.UseSpellChecker = False
        Me.tbOther.UseThesaurus = False
        '
        'lblFax
        '
        Me.lblFax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.lblFax.Location = New System.Drawing.Point(0, 77)
        Me.lblFax.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(60, 21)
        Me.lblFax.TabIndex = 14
        Me.lblFax.Text = "Fax:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOther
        '
        Me.lblOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOther.ForeColor = System.Drawing.Color.Black
        Me.lblOther.Location = New System.Drawing.Point(0, 103)
        Me.lblOther.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblOther.Name = "lblOther"
        Me.lblOther.Size = New System.Drawing.Size(60, 21)
        Me.lblOther.TabIndex = 15
        Me.lblOther.Text = "Other:"
        Me.lblOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DirtyStateManager
        '
        Me.DirtyStateManager.Enabled = False
        '
        'PhoneEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "PhoneEditor"
        Me.Size = New System.Drawing.Size(312, 135)
        Me.tlpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents lblHome As System.Windows.Forms.Label
    Friend WithEvents lblBusiness As System.Windows.Forms.Label
    Friend WithEvents tbHome As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbBusiness As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbMobile As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbFax As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbOther As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblOther As System.Windows.Forms.Label
    Friend WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager

End Class
End Namespace
