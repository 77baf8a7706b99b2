Namespace Controls
Partial Class AddressEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tbStreet As SpellCheckTextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lcState As LookupCombo
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents lcCity As LookupCombo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.tbStreet = New SpellCheckTextBox()
        Me.lcZip = New LookupCombo()
        Me.lcState = New LookupCombo()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.lcCity = New LookupCombo()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblZip
        '
        Me.lblZip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZip.ForeColor = System.Drawing.Color.Black
        Me.lblZip.Location = New System.Drawing.Point(0, 89)
        Me.lblZip.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(60, 21)
        Me.lblZip.TabIndex = 8
        Me.lblZip.Text = "Zip:"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblState
        '
        Me.lblState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.Black
        Me.lblState.Location = New System.Drawing.Point(0, 63)
        Me.lblState.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(60, 21)
        Me.lblState.TabIndex = 7
        Me.lblState.Text = "State:"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.lblCity.Location = New System.Drawing.Point(0, 37)
        Me.lblCity.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(60, 21)
        Me.lblCity.TabIndex = 6
        Me.lblCity.Text = "City:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbStreet
        '
        Me.tbStreet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbStreet.Location = New System.Drawing.Point(60, 0)
        Me.tbStreet.Margin = New System.Windows.Forms.Padding(0)
        Me.tbStreet.Multiline = True
        Me.tbStreet.Name = "tbStreet"
        Me.tbStreet.Size = New System.Drawing.Size(265, 32)
        Me.tbStreet.TabIndex = 1
        Me.tbStreet.UseSpellChecker = False
        Me.tbStreet.UseThesaurus = False
        '
        'lcZip
        '
        Me.lcZip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcZip.Location = New System.Drawing.Point(60, 89)
        Me.lcZip.LookupCollectionKey = "Zip"
        Me.lcZip.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lcZip.Name = "lcZip"
        Me.lcZip.Size = New System.Drawing.Size(265, 21)
        Me.lcZip.TabIndex = 4
        '
        'lcState
        '
        Me.lcState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcState.Location = New System.Drawing.Point(60, 63)
        Me.lcState.LookupCollectionKey = "States"
        Me.lcState.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lcState.Name = "lcState"
        Me.lcState.Size = New System.Drawing.Size(265, 21)
        Me.lcState.TabIndex = 3
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.lblStreet, 0, 0)
        Me.tlpMain.Controls.Add(Me.lcZip, 1, 3)
        Me.tlpMain.Controls.Add(Me.lblZip, 0, 3)
        Me.tlpMain.Controls.Add(Me.lblCity, 0, 1)
        Me.tlpMain.Controls.Add(Me.tbStreet, 1, 0)
        Me.tlpMain.Controls.Add(Me.lcState, 1, 2)
        Me.tlpMain.Controls.Add(Me.lblState, 0, 2)
        Me.tlpMain.Controls.Add(Me.lcCity, 1, 1)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 5
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Size = New System.Drawing.Size(325, 266)
        Me.tlpMain.TabIndex = 7
        '
        'lblStreet
        '
        Me.lblStreet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStreet.ForeColor = System.Drawing.Color.Black
        Me.lblStreet.Location = New System.Drawing.Point(0, 3)
        Me.lblStreet.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(60, 29)
        Me.lblStreet.TabIndex = 5
        Me.lblStreet.Text = "Street:"
        Me.lblStreet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lcCity
        '
        Me.lcCity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lcCity.Location = New System.Drawing.Point(60, 37)
        Me.lcCity.LookupCollectionKey = "Cities"
        Me.lcCity.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lcCity.Name = "lcCity"
        Me.lcCity.Size = New System.Drawing.Size(265, 21)
        Me.lcCity.TabIndex = 2
        '
        'AddressEditor
        '
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "AddressEditor"
        Me.Size = New System.Drawing.Size(325, 266)
        Me.tlpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents lcZip As LookupCombo
End Class
End Namespace
