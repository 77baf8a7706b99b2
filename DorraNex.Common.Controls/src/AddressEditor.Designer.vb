Partial Class AddressEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents tbStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblZipCode As System.Windows.Forms.Label
    Friend WithEvents lcCity As LookupCombo
    Friend WithEvents lcState As LookupCombo
    Friend WithEvents lcZip As LookupCombo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblZipCode = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.tbStreet = New System.Windows.Forms.TextBox()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.lcCity = New DorraNex.Common.Controls.LookupCombo()
        Me.lcZip = New DorraNex.Common.Controls.LookupCombo()
        Me.lcState = New DorraNex.Common.Controls.LookupCombo()
        Me.SuspendLayout()
        '
        'lblZipCode
        '
        Me.lblZipCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZipCode.ForeColor = System.Drawing.Color.Black
        Me.lblZipCode.Location = New System.Drawing.Point(0, 148)
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.Size = New System.Drawing.Size(98, 21)
        Me.lblZipCode.TabIndex = 6
        Me.lblZipCode.Text = "Zip/Postal Code:"
        Me.lblZipCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblState
        '
        Me.lblState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.Black
        Me.lblState.Location = New System.Drawing.Point(0, 123)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(98, 21)
        Me.lblState.TabIndex = 4
        Me.lblState.Text = "State/Province:"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.lblCity.Location = New System.Drawing.Point(0, 98)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(98, 21)
        Me.lblCity.TabIndex = 2
        Me.lblCity.Text = "City:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbStreet
        '
        Me.tbStreet.AcceptsReturn = True
        Me.tbStreet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStreet.Location = New System.Drawing.Point(100, 0)
        Me.tbStreet.Multiline = True
        Me.tbStreet.Name = "tbStreet"
        Me.tbStreet.Size = New System.Drawing.Size(210, 95)
        Me.tbStreet.TabIndex = 1
        Me.tbStreet.Text = ""
        '
        'lblStreet
        '
        Me.lblStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStreet.ForeColor = System.Drawing.Color.Black
        Me.lblStreet.Location = New System.Drawing.Point(0, 2)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(98, 16)
        Me.lblStreet.TabIndex = 0
        Me.lblStreet.Text = "Street Address:"
        Me.lblStreet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lcCity
        '
        Me.lcCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcCity.Location = New System.Drawing.Point(100, 100)
        Me.lcCity.LookupList = Nothing
        Me.lcCity.Name = "lcCity"
        Me.lcCity.Size = New System.Drawing.Size(210, 21)
        Me.lcCity.TabIndex = 3
        '
        'lcZip
        '
        Me.lcZip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcZip.Location = New System.Drawing.Point(100, 150)
        Me.lcZip.LookupList = Nothing
        Me.lcZip.Name = "lcZip"
        Me.lcZip.Size = New System.Drawing.Size(210, 21)
        Me.lcZip.TabIndex = 7
        '
        'lcState
        '
        Me.lcState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lcState.Location = New System.Drawing.Point(100, 125)
        Me.lcState.LookupList = Nothing
        Me.lcState.Name = "lcState"
        Me.lcState.Size = New System.Drawing.Size(210, 21)
        Me.lcState.TabIndex = 5
        '
        'AddressEditor
        '
        Me.Controls.Add(Me.lcState)
        Me.Controls.Add(Me.lcZip)
        Me.Controls.Add(Me.lcCity)
        Me.Controls.Add(Me.tbStreet)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblStreet)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.lblZipCode)
        Me.Name = "AddressEditor"
        Me.Size = New System.Drawing.Size(310, 170)
        Me.ResumeLayout(False)

    End Sub

End Class
