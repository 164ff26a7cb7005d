<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImobil
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImobil))
        Me.txtLandbookNumber = New System.Windows.Forms.TextBox()
        Me.lblLandbookNumber = New System.Windows.Forms.Label()
        Me.txtCadastralNumber = New System.Windows.Forms.TextBox()
        Me.lblCadastralNumber = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmbImmovabletype = New System.Windows.Forms.ComboBox()
        Me.lblImmovabletype = New System.Windows.Forms.Label()
        Me.txtTopoNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLandbookNumber
        '
        Me.txtLandbookNumber.Location = New System.Drawing.Point(103, 64)
        Me.txtLandbookNumber.Name = "txtLandbookNumber"
        Me.txtLandbookNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtLandbookNumber.TabIndex = 7
        '
        'lblLandbookNumber
        '
        Me.lblLandbookNumber.AutoSize = True
        Me.lblLandbookNumber.Location = New System.Drawing.Point(8, 66)
        Me.lblLandbookNumber.Name = "lblLandbookNumber"
        Me.lblLandbookNumber.Size = New System.Drawing.Size(73, 13)
        Me.lblLandbookNumber.TabIndex = 6
        Me.lblLandbookNumber.Text = "Carte funciara"
        '
        'txtCadastralNumber
        '
        Me.txtCadastralNumber.Location = New System.Drawing.Point(103, 12)
        Me.txtCadastralNumber.Name = "txtCadastralNumber"
        Me.txtCadastralNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtCadastralNumber.TabIndex = 5
        '
        'lblCadastralNumber
        '
        Me.lblCadastralNumber.AutoSize = True
        Me.lblCadastralNumber.Location = New System.Drawing.Point(8, 14)
        Me.lblCadastralNumber.Name = "lblCadastralNumber"
        Me.lblCadastralNumber.Size = New System.Drawing.Size(85, 13)
        Me.lblCadastralNumber.TabIndex = 4
        Me.lblCadastralNumber.Text = "Numar Cadastral"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdCancel)
        Me.Panel3.Controls.Add(Me.cmdOk)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 131)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(280, 46)
        Me.Panel3.TabIndex = 8
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(203, 9)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(129, 9)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmbImmovabletype
        '
        Me.cmbImmovabletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImmovabletype.FormattingEnabled = True
        Me.cmbImmovabletype.Location = New System.Drawing.Point(103, 90)
        Me.cmbImmovabletype.Name = "cmbImmovabletype"
        Me.cmbImmovabletype.Size = New System.Drawing.Size(166, 21)
        Me.cmbImmovabletype.TabIndex = 14
        '
        'lblImmovabletype
        '
        Me.lblImmovabletype.AutoSize = True
        Me.lblImmovabletype.Location = New System.Drawing.Point(12, 93)
        Me.lblImmovabletype.Name = "lblImmovabletype"
        Me.lblImmovabletype.Size = New System.Drawing.Size(52, 13)
        Me.lblImmovabletype.TabIndex = 15
        Me.lblImmovabletype.Text = "Tip Imobil"
        '
        'txtTopoNo
        '
        Me.txtTopoNo.Enabled = False
        Me.txtTopoNo.Location = New System.Drawing.Point(103, 38)
        Me.txtTopoNo.Name = "txtTopoNo"
        Me.txtTopoNo.Size = New System.Drawing.Size(166, 20)
        Me.txtTopoNo.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Nr Topografic"
        '
        'frmImobil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 177)
        Me.Controls.Add(Me.txtTopoNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbImmovabletype)
        Me.Controls.Add(Me.lblImmovabletype)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtLandbookNumber)
        Me.Controls.Add(Me.lblLandbookNumber)
        Me.Controls.Add(Me.txtCadastralNumber)
        Me.Controls.Add(Me.lblCadastralNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImobil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adauga/Editeza imobil"
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLandbookNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLandbookNumber As System.Windows.Forms.Label
    Friend WithEvents txtCadastralNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCadastralNumber As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmbImmovabletype As System.Windows.Forms.ComboBox
    Friend WithEvents lblImmovabletype As System.Windows.Forms.Label
    Friend WithEvents txtTopoNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
