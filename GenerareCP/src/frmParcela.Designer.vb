<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParcela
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParcela))
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.lblNumber = New System.Windows.Forms.Label
        Me.txtMeasuredArea = New System.Windows.Forms.TextBox
        Me.lblMeasuredArea = New System.Windows.Forms.Label
        Me.lblUseCategory = New System.Windows.Forms.Label
        Me.cmbUseCategory = New System.Windows.Forms.ComboBox
        Me.txtTitleNo = New System.Windows.Forms.TextBox
        Me.lblTitleNo = New System.Windows.Forms.Label
        Me.txtLandPlotNo = New System.Windows.Forms.TextBox
        Me.lblLandPlotNo = New System.Windows.Forms.Label
        Me.txtTaxValue = New System.Windows.Forms.TextBox
        Me.lblTaxValue = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.grpNotes = New System.Windows.Forms.GroupBox
        Me.txtParcelNo = New System.Windows.Forms.TextBox
        Me.lblParcelNo = New System.Windows.Forms.Label
        Me.chkIntravilan = New System.Windows.Forms.CheckBox
        Me.txtTopoNo = New System.Windows.Forms.TextBox
        Me.lblTopoNo = New System.Windows.Forms.Label
        Me.pnlButtons.SuspendLayout()
        Me.grpNotes.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumber
        '
        Me.txtNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumber.Location = New System.Drawing.Point(140, 12)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(149, 20)
        Me.txtNumber.TabIndex = 0
        Me.txtNumber.TabStop = False
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(9, 15)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(38, 13)
        Me.lblNumber.TabIndex = 9
        Me.lblNumber.Text = "Numar"
        '
        'txtMeasuredArea
        '
        Me.txtMeasuredArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMeasuredArea.Location = New System.Drawing.Point(140, 38)
        Me.txtMeasuredArea.Name = "txtMeasuredArea"
        Me.txtMeasuredArea.Size = New System.Drawing.Size(149, 20)
        Me.txtMeasuredArea.TabIndex = 1
        '
        'lblMeasuredArea
        '
        Me.lblMeasuredArea.AutoSize = True
        Me.lblMeasuredArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasuredArea.Location = New System.Drawing.Point(9, 41)
        Me.lblMeasuredArea.Name = "lblMeasuredArea"
        Me.lblMeasuredArea.Size = New System.Drawing.Size(117, 13)
        Me.lblMeasuredArea.TabIndex = 11
        Me.lblMeasuredArea.Text = "Suprafata masurata"
        '
        'lblUseCategory
        '
        Me.lblUseCategory.AutoSize = True
        Me.lblUseCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUseCategory.Location = New System.Drawing.Point(9, 93)
        Me.lblUseCategory.Name = "lblUseCategory"
        Me.lblUseCategory.Size = New System.Drawing.Size(131, 13)
        Me.lblUseCategory.TabIndex = 15
        Me.lblUseCategory.Text = "Categoria de folosinta"
        '
        'cmbUseCategory
        '
        Me.cmbUseCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUseCategory.DropDownWidth = 200
        Me.cmbUseCategory.FormattingEnabled = True
        Me.cmbUseCategory.Location = New System.Drawing.Point(140, 90)
        Me.cmbUseCategory.Name = "cmbUseCategory"
        Me.cmbUseCategory.Size = New System.Drawing.Size(149, 21)
        Me.cmbUseCategory.TabIndex = 3
        '
        'txtTitleNo
        '
        Me.txtTitleNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitleNo.Location = New System.Drawing.Point(140, 144)
        Me.txtTitleNo.Name = "txtTitleNo"
        Me.txtTitleNo.Size = New System.Drawing.Size(149, 20)
        Me.txtTitleNo.TabIndex = 5
        '
        'lblTitleNo
        '
        Me.lblTitleNo.AutoSize = True
        Me.lblTitleNo.Location = New System.Drawing.Point(9, 147)
        Me.lblTitleNo.Name = "lblTitleNo"
        Me.lblTitleNo.Size = New System.Drawing.Size(110, 13)
        Me.lblTitleNo.TabIndex = 18
        Me.lblTitleNo.Text = "Numar titlu proprietate"
        '
        'txtLandPlotNo
        '
        Me.txtLandPlotNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLandPlotNo.Location = New System.Drawing.Point(140, 170)
        Me.txtLandPlotNo.Name = "txtLandPlotNo"
        Me.txtLandPlotNo.Size = New System.Drawing.Size(149, 20)
        Me.txtLandPlotNo.TabIndex = 6
        '
        'lblLandPlotNo
        '
        Me.lblLandPlotNo.AutoSize = True
        Me.lblLandPlotNo.Location = New System.Drawing.Point(9, 173)
        Me.lblLandPlotNo.Name = "lblLandPlotNo"
        Me.lblLandPlotNo.Size = New System.Drawing.Size(61, 13)
        Me.lblLandPlotNo.TabIndex = 20
        Me.lblLandPlotNo.Text = "Numar tarla"
        '
        'txtTaxValue
        '
        Me.txtTaxValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxValue.Location = New System.Drawing.Point(140, 117)
        Me.txtTaxValue.Name = "txtTaxValue"
        Me.txtTaxValue.Size = New System.Drawing.Size(149, 20)
        Me.txtTaxValue.TabIndex = 4
        '
        'lblTaxValue
        '
        Me.lblTaxValue.AutoSize = True
        Me.lblTaxValue.Location = New System.Drawing.Point(9, 120)
        Me.lblTaxValue.Name = "lblTaxValue"
        Me.lblTaxValue.Size = New System.Drawing.Size(93, 13)
        Me.lblTaxValue.TabIndex = 22
        Me.lblTaxValue.Text = "Valoare impozitare"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(2, 14)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(280, 73)
        Me.txtNotes.TabIndex = 24
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.Label3)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Controls.Add(Me.cmdOk)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 345)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(311, 55)
        Me.pnlButtons.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Campurile ingrosate sunt obligatorii!"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(234, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(163, 6)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.Location = New System.Drawing.Point(11, 252)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(288, 93)
        Me.grpNotes.TabIndex = 9
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "Mentiuni"
        '
        'txtParcelNo
        '
        Me.txtParcelNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParcelNo.Location = New System.Drawing.Point(140, 196)
        Me.txtParcelNo.Name = "txtParcelNo"
        Me.txtParcelNo.Size = New System.Drawing.Size(149, 20)
        Me.txtParcelNo.TabIndex = 7
        '
        'lblParcelNo
        '
        Me.lblParcelNo.AutoSize = True
        Me.lblParcelNo.Location = New System.Drawing.Point(9, 199)
        Me.lblParcelNo.Name = "lblParcelNo"
        Me.lblParcelNo.Size = New System.Drawing.Size(76, 13)
        Me.lblParcelNo.TabIndex = 33
        Me.lblParcelNo.Text = "Numar parcela"
        '
        'chkIntravilan
        '
        Me.chkIntravilan.AutoSize = True
        Me.chkIntravilan.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIntravilan.Location = New System.Drawing.Point(9, 66)
        Me.chkIntravilan.Name = "chkIntravilan"
        Me.chkIntravilan.Size = New System.Drawing.Size(147, 17)
        Me.chkIntravilan.TabIndex = 2
        Me.chkIntravilan.Text = "Intravilan                          "
        Me.chkIntravilan.UseVisualStyleBackColor = True
        '
        'txtTopoNo
        '
        Me.txtTopoNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTopoNo.Location = New System.Drawing.Point(140, 222)
        Me.txtTopoNo.Name = "txtTopoNo"
        Me.txtTopoNo.Size = New System.Drawing.Size(149, 20)
        Me.txtTopoNo.TabIndex = 8
        '
        'lblTopoNo
        '
        Me.lblTopoNo.AutoSize = True
        Me.lblTopoNo.Location = New System.Drawing.Point(9, 225)
        Me.lblTopoNo.Name = "lblTopoNo"
        Me.lblTopoNo.Size = New System.Drawing.Size(75, 13)
        Me.lblTopoNo.TabIndex = 36
        Me.lblTopoNo.Text = "Nr. Topografic"
        '
        'frmParcela
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 400)
        Me.Controls.Add(Me.txtTopoNo)
        Me.Controls.Add(Me.lblTopoNo)
        Me.Controls.Add(Me.chkIntravilan)
        Me.Controls.Add(Me.txtParcelNo)
        Me.Controls.Add(Me.lblParcelNo)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.txtTaxValue)
        Me.Controls.Add(Me.lblTaxValue)
        Me.Controls.Add(Me.txtLandPlotNo)
        Me.Controls.Add(Me.lblLandPlotNo)
        Me.Controls.Add(Me.txtTitleNo)
        Me.Controls.Add(Me.lblTitleNo)
        Me.Controls.Add(Me.cmbUseCategory)
        Me.Controls.Add(Me.lblUseCategory)
        Me.Controls.Add(Me.txtMeasuredArea)
        Me.Controls.Add(Me.lblMeasuredArea)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.lblNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParcela"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Introducere/editare parcele"
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNotes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents txtMeasuredArea As System.Windows.Forms.TextBox
    Friend WithEvents lblMeasuredArea As System.Windows.Forms.Label
    Friend WithEvents lblUseCategory As System.Windows.Forms.Label
    Friend WithEvents cmbUseCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtTitleNo As System.Windows.Forms.TextBox
    Friend WithEvents lblTitleNo As System.Windows.Forms.Label
    Friend WithEvents txtLandPlotNo As System.Windows.Forms.TextBox
    Friend WithEvents lblLandPlotNo As System.Windows.Forms.Label
    Friend WithEvents txtTaxValue As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxValue As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents grpNotes As System.Windows.Forms.GroupBox
    Friend WithEvents txtParcelNo As System.Windows.Forms.TextBox
    Friend WithEvents lblParcelNo As System.Windows.Forms.Label
    Friend WithEvents chkIntravilan As System.Windows.Forms.CheckBox
    Friend WithEvents txtTopoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblTopoNo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
