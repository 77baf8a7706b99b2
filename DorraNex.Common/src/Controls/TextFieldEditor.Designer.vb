Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextFieldEditor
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
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel
        Me.lblField3 = New System.Windows.Forms.Label
        Me.lblField2 = New System.Windows.Forms.Label
        Me.lblField1 = New System.Windows.Forms.Label
        Me.tbField2 = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.tbField1 = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.tbField3 = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.tbField4 = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.tbField5 = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.lblField4 = New System.Windows.Forms.Label
        Me.lblField5 = New System.Windows.Forms.Label
        Me.lblField6 = New System.Windows.Forms.Label
        Me.lblField7 = New System.Windows.Forms.Label
        Me.lblField8 = New System.Windows.Forms.Label
        Me.tbField6 = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.tbField7 = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.tbField8 = New Global.DorraNex.Common.Controls.SpellCheckTextBox
        Me.DirtyStateManager = New Brirozo.Components.DirtyStateManager
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.lblField3, 0, 2)
        Me.tlpMain.Controls.Add(Me.lblField2, 0, 1)
        Me.tlpMain.Controls.Add(Me.lblField1, 0, 0)
        Me.tlpMain.Controls.Add(Me.tbField2, 1, 1)
        Me.tlpMain.Controls.Add(Me.tbField1, 1, 0)
        Me.tlpMain.Controls.Add(Me.tbField3, 1, 2)
        Me.tlpMain.Controls.Add(Me.tbField4, 1, 3)
        Me.tlpMain.Controls.Add(Me.tbField5, 1, 4)
        Me.tlpMain.Controls.Add(Me.lblField4, 0, 3)
        Me.tlpMain.Controls.Add(Me.lblField5, 0, 4)
        Me.tlpMain.Controls.Add(Me.lblField6, 0, 5)
        Me.tlpMain.Controls.Add(Me.lblField7, 0, 6)
        Me.tlpMain.Controls.Add(Me.lblField8, 0, 7)
        Me.tlpMain.Controls.Add(Me.tbField6, 1, 5)
        Me.tlpMain.Controls.Add(Me.tbField7, 1, 6)
        Me.tlpMain.Controls.Add(Me.tbField8, 1, 7)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 9
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Size = New System.Drawing.Size(312, 257)
        Me.tlpMain.TabIndex = 0
        '
        'lblField3
        '
        Me.lblField3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblField3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField3.ForeColor = System.Drawing.Color.Black
        Me.lblField3.Location = New System.Drawing.Point(0, 51)
        Me.lblField3.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblField3.Name = "lblField3"
        Me.lblField3.Size = New System.Drawing.Size(60, 21)
        Me.lblField3.TabIndex = 4
        Me.lblField3.Text = "Field3:"
        Me.lblField3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField2
        '
        Me.lblField2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblField2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField2.ForeColor = System.Drawing.Color.Black
        Me.lblField2.Location = New System.Drawing.Point(0, 25)
        Me.lblField2.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblField2.Name = "lblField2"
        Me.lblField2.Size = New System.Drawing.Size(60, 21)
        Me.lblField2.TabIndex = 2
        Me.lblField2.Text = "Field2:"
        Me.lblField2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField1
        '
        Me.lblField1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblField1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField1.ForeColor = System.Drawing.Color.Black
        Me.lblField1.Location = New System.Drawing.Point(0, 0)
        Me.lblField1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblField1.Name = "lblField1"
        Me.lblField1.Size = New System.Drawing.Size(60, 20)
        Me.lblField1.TabIndex = 0
        Me.lblField1.Text = "Field1:"
        Me.lblField1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbField2
        '
        Me.tbField2.AcceptsReturn = True
        Me.tbField2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbField2.Location = New System.Drawing.Point(60, 25)
        Me.tbField2.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbField2.Name = "tbField2"
        Me.tbField2.Size = New System.Drawing.Size(252, 21)
        Me.tbField2.TabIndex = 3
        Me.tbField2.UseSpellChecker = False
        Me.tbField2.UseThesaurus = False
        '
        'tbField1
        '
        Me.tbField1.AcceptsReturn = True
        Me.tbField1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbField1.Location = New System.Drawing.Point(60, 0)
        Me.tbField1.Margin = New System.Windows.Forms.Padding(0)
        Me.tbField1.Name = "tbField1"
        Me.tbField1.Size = New System.Drawing.Size(252, 20)
        Me.tbField1.TabIndex = 1
        Me.tbField1.UseSpellChecker = False
        Me.tbField1.UseThesaurus = False
        '
        'tbField3
        '
        Me.tbField3.AcceptsReturn = True
        Me.tbField3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbField3.Location = New System.Drawing.Point(60, 51)
        Me.tbField3.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbField3.Name = "tbField3"
        Me.tbField3.Size = New System.Drawing.Size(252, 21)
        Me.tbField3.TabIndex = 5
        Me.tbField3.UseSpellChecker = False
        Me.tbField3.UseThesaurus = False
        '
        'tbField4
        '
        Me.tbField4.AcceptsReturn = True
        Me.tbField4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbField4.Location = New System.Drawing.Point(60, 77)
        Me.tbField4.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbField4.Name = "tbField4"
        Me.tbField4.Size = New System.Drawing.Size(252, 21)
        Me.tbField4.TabIndex = 7
        Me.tbField4.UseSpellChecker = False
        Me.tbField4.UseThesaurus = False
        '
        'tbField5
        '
        Me.tbField5.AcceptsReturn = True
        Me.tbField5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbField5.Location = New System.Drawing.Point(60, 103)
        Me.tbField5.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbField5.Name = "tbField5"
        Me.tbField5.Size = New System.Drawing.Size(252, 21)
        Me.tbField5.TabIndex = 9
        Me.tbField5.UseSpellChecker = False
        Me.tbField5.UseThesaurus = False
        '
        'lblField4
        '
        Me.lblField4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblField4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField4.ForeColor = System.Drawing.Color.Black
        Me.lblField4.Location = New System.Drawing.Point(0, 77)
        Me.lblField4.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblField4.Name = "lblField4"
        Me.lblField4.Size = New System.Drawing.Size(60, 21)
        Me.lblField4.TabIndex = 6
        Me.lblField4.Text = "Field4:"
        Me.lblField4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField5
        '
        Me.lblField5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblField5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField5.ForeColor = System.Drawing.Color.Black
        Me.lblField5.Location = New System.Drawing.Point(0, 103)
        Me.lblField5.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblField5.Name = "lblField5"
        Me.lblField5.Size = New System.Drawing.Size(60, 21)
        Me.lblField5.TabIndex = 8
        Me.lblField5.Text = "Field5:"
        Me.lblField5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField6
        '
        Me.lblField6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblField6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField6.ForeColor = System.Drawing.Color.Black
        Me.lblField6.Location = New System.Drawing.Point(0, 129)
        Me.lblField6.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblField6.Name = "lblField6"
        Me.lblField6.Size = New System.Drawing.Size(60, 21)
        Me.lblField6.TabIndex = 10
        Me.lblField6.Text = "Field6:"
        Me.lblField6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField7
        '
        Me.lblField7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblField7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField7.ForeColor = System.Drawing.Color.Black
        Me.lblField7.Location = New System.Drawing.Point(0, 155)
        Me.lblField7.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblField7.Name = "lblField7"
        Me.lblField7.Size = New System.Drawing.Size(60, 21)
        Me.lblField7.TabIndex = 12
        Me.lblField7.Text = "Field7:"
        Me.lblField7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField8
        '
        Me.lblField8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblField8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField8.ForeColor = System.Drawing.Color.Black
        Me.lblField8.Location = New System.Drawing.Point(0, 181)
        Me.lblField8.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblField8.Name = "lblField8"
        Me.lblField8.Size = New System.Drawing.Size(60, 21)
        Me.lblField8.TabIndex = 14
        Me.lblField8.Text = "Field8:"
        Me.lblField8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbField6
        '
        Me.tbField6.AcceptsReturn = True
        Me.tbField6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbField6.Location = New System.Drawing.Point(60, 129)
        Me.tbField6.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbField6.Name = "tbField6"
        Me.tbField6.Size = New System.Drawing.Size(252, 21)
        Me.tbField6.TabIndex = 11
        Me.tbField6.UseSpellChecker = False
        Me.tbField6.UseThesaurus = False
        '
        'tbField7
        '
        Me.tbField7.AcceptsReturn = True
        Me.tbField7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbField7.Location = New System.Drawing.Point(60, 155)
        Me.tbField7.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbField7.Name = "tbField7"
        Me.tbField7.Size = New System.Drawing.Size(252, 21)
        Me.tbField7.TabIndex = 13
        Me.tbField7.UseSpellChecker = False
        Me.tbField7.UseThesaurus = False
        '
        'tbField8
        '
        Me.tbField8.AcceptsReturn = True
        Me.tbField8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbField8.Location = New System.Drawing.Point(60, 181)
        Me.tbField8.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tbField8.Name = "tbField8"
        Me.tbField8.Size = New System.Drawing.Size(252, 21)
        Me.tbField8.TabIndex = 15
        Me.tbField8.UseSpellChecker = False
        Me.tbField8.UseThesaurus = False
        '
        'DirtyStateManager
        '
        Me.DirtyStateManager.Enabled = False
        '
        'TextFieldEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "TextFieldEditor"
        Me.Size = New System.Drawing.Size(312, 257)
        Me.tlpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblField3 As System.Windows.Forms.Label
    Friend WithEvents lblField2 As System.Windows.Forms.Label
    Friend WithEvents lblField1 As System.Windows.Forms.Label
    Friend WithEvents tbField2 As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbField1 As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbField3 As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbField4 As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbField5 As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents lblField4 As System.Windows.Forms.Label
    Friend WithEvents lblField5 As System.Windows.Forms.Label
    Friend WithEvents DirtyStateManager As Brirozo.Components.DirtyStateManager
    Friend WithEvents lblField6 As System.Windows.Forms.Label
    Friend WithEvents lblField7 As System.Windows.Forms.Label
    Friend WithEvents lblField8 As System.Windows.Forms.Label
    Friend WithEvents tbField6 As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbField7 As Global.DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tbField8 As Global.DorraNex.Common.Controls.SpellCheckTextBox

End Class
End Namespace
