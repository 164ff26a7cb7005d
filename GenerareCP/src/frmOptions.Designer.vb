<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.lblLicensedName = New System.Windows.Forms.Label
        Me.txtLicensedName = New System.Windows.Forms.TextBox
        Me.txtLicenseNumber = New System.Windows.Forms.TextBox
        Me.lblLicenseNumber = New System.Windows.Forms.Label
        Me.txtWorkNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpDelimiters = New System.Windows.Forms.GroupBox
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.lstDelimiters = New System.Windows.Forms.ListBox
        Me.txtDelimiter = New System.Windows.Forms.TextBox
        Me.lblDelimiter = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.txtupdateurl = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpDelimiters.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLicensedName
        '
        Me.lblLicensedName.AutoSize = True
        Me.lblLicensedName.Location = New System.Drawing.Point(8, 17)
        Me.lblLicensedName.Name = "lblLicensedName"
        Me.lblLicensedName.Size = New System.Drawing.Size(78, 13)
        Me.lblLicensedName.TabIndex = 0
        Me.lblLicensedName.Text = "Nume autorizat"
        '
        'txtLicensedName
        '
        Me.txtLicensedName.Location = New System.Drawing.Point(92, 14)
        Me.txtLicensedName.Name = "txtLicensedName"
        Me.txtLicensedName.Size = New System.Drawing.Size(247, 20)
        Me.txtLicensedName.TabIndex = 1
        '
        'txtLicenseNumber
        '
        Me.txtLicenseNumber.Location = New System.Drawing.Point(92, 40)
        Me.txtLicenseNumber.Name = "txtLicenseNumber"
        Me.txtLicenseNumber.Size = New System.Drawing.Size(247, 20)
        Me.txtLicenseNumber.TabIndex = 3
        '
        'lblLicenseNumber
        '
        Me.lblLicenseNumber.AutoSize = True
        Me.lblLicenseNumber.Location = New System.Drawing.Point(8, 43)
        Me.lblLicenseNumber.Name = "lblLicenseNumber"
        Me.lblLicenseNumber.Size = New System.Drawing.Size(74, 13)
        Me.lblLicenseNumber.TabIndex = 2
        Me.lblLicenseNumber.Text = "Serie autorizat"
        '
        'txtWorkNumber
        '
        Me.txtWorkNumber.Location = New System.Drawing.Point(92, 66)
        Me.txtWorkNumber.Name = "txtWorkNumber"
        Me.txtWorkNumber.Size = New System.Drawing.Size(93, 20)
        Me.txtWorkNumber.TabIndex = 5
        Me.txtWorkNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Numar lucrare"
        '
        'grpDelimiters
        '
        Me.grpDelimiters.Controls.Add(Me.cmdDelete)
        Me.grpDelimiters.Controls.Add(Me.cmdAdd)
        Me.grpDelimiters.Controls.Add(Me.lstDelimiters)
        Me.grpDelimiters.Controls.Add(Me.txtDelimiter)
        Me.grpDelimiters.Controls.Add(Me.lblDelimiter)
        Me.grpDelimiters.Location = New System.Drawing.Point(11, 92)
        Me.grpDelimiters.Name = "grpDelimiters"
        Me.grpDelimiters.Size = New System.Drawing.Size(328, 150)
        Me.grpDelimiters.TabIndex = 6
        Me.grpDelimiters.TabStop = False
        Me.grpDelimiters.Text = "Delimitatori coloane coordonate"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(257, 51)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(65, 26)
        Me.cmdDelete.TabIndex = 18
        Me.cmdDelete.Text = "Sterge"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(257, 19)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(65, 26)
        Me.cmdAdd.TabIndex = 17
        Me.cmdAdd.Text = "Adauga"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lstDelimiters
        '
        Me.lstDelimiters.FormattingEnabled = True
        Me.lstDelimiters.Location = New System.Drawing.Point(14, 49)
        Me.lstDelimiters.Name = "lstDelimiters"
        Me.lstDelimiters.ScrollAlwaysVisible = True
        Me.lstDelimiters.Size = New System.Drawing.Size(237, 95)
        Me.lstDelimiters.TabIndex = 8
        '
        'txtDelimiter
        '
        Me.txtDelimiter.AcceptsTab = True
        Me.txtDelimiter.Location = New System.Drawing.Point(95, 19)
        Me.txtDelimiter.Multiline = True
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(156, 20)
        Me.txtDelimiter.TabIndex = 7
        '
        'lblDelimiter
        '
        Me.lblDelimiter.AutoSize = True
        Me.lblDelimiter.Location = New System.Drawing.Point(11, 22)
        Me.lblDelimiter.Name = "lblDelimiter"
        Me.lblDelimiter.Size = New System.Drawing.Size(56, 13)
        Me.lblDelimiter.TabIndex = 6
        Me.lblDelimiter.Text = "Delimitator"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdCancel)
        Me.Panel3.Controls.Add(Me.cmdOk)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 279)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(351, 46)
        Me.Panel3.TabIndex = 7
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(274, 9)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 17
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(200, 9)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 16
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'txtupdateurl
        '
        Me.txtupdateurl.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtupdateurl.Location = New System.Drawing.Point(111, 253)
        Me.txtupdateurl.Name = "txtupdateurl"
        Me.txtupdateurl.Size = New System.Drawing.Size(228, 20)
        Me.txtupdateurl.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Locatie Actualizare"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 325)
        Me.Controls.Add(Me.txtupdateurl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.grpDelimiters)
        Me.Controls.Add(Me.txtWorkNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLicenseNumber)
        Me.Controls.Add(Me.lblLicenseNumber)
        Me.Controls.Add(Me.txtLicensedName)
        Me.Controls.Add(Me.lblLicensedName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Optiuni"
        Me.grpDelimiters.ResumeLayout(False)
        Me.grpDelimiters.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLicensedName As System.Windows.Forms.Label
    Friend WithEvents txtLicensedName As System.Windows.Forms.TextBox
    Friend WithEvents txtLicenseNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseNumber As System.Windows.Forms.Label
    Friend WithEvents txtWorkNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpDelimiters As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lstDelimiters As System.Windows.Forms.ListBox
    Friend WithEvents txtDelimiter As System.Windows.Forms.TextBox
    Friend WithEvents lblDelimiter As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents txtupdateurl As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
