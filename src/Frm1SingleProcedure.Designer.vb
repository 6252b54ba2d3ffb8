<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1SingleProcedure
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblProcedureKind = New System.Windows.Forms.Label()
        Me.cmbboxKind = New System.Windows.Forms.ComboBox()
        Me.lblProcedureDate = New System.Windows.Forms.Label()
        Me.dtpProcedureDate = New System.Windows.Forms.DateTimePicker()
        Me.lblVet = New System.Windows.Forms.Label()
        Me.TxtboxVet = New System.Windows.Forms.TextBox()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.TxtboxClinic = New System.Windows.Forms.TextBox()
        Me.lblWeightMeasure = New System.Windows.Forms.Label()
        Me.TxtboxWeight = New System.Windows.Forms.TextBox()
        Me.lblMicrochip = New System.Windows.Forms.Label()
        Me.TxtboxMicrochip = New System.Windows.Forms.TextBox()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.TxtboxResults = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(651, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Size = New System.Drawing.Size(176, 25)
        Me.lblObjectIdentification.TabIndex = 1
        Me.lblObjectIdentification.Text = ""
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(1143, 7)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 2
        Me.picboxPhoto.TabStop = False
        '
        'lblProcedureKind
        '
        Me.lblProcedureKind.Location = New System.Drawing.Point(40, 183)
        Me.lblProcedureKind.Name = "lblProcedureKind"
        Me.lblProcedureKind.Size = New System.Drawing.Size(80, 17)
        Me.lblProcedureKind.TabIndex = 3
        Me.lblProcedureKind.Text = "Procedure*"
        Me.lblProcedureKind.AutoSize = True
        '
        'cmbboxKind
        '
        Me.cmbboxKind.Location = New System.Drawing.Point(200, 180)
        Me.cmbboxKind.Name = "cmbboxKind"
        Me.cmbboxKind.Size = New System.Drawing.Size(250, 24)
        Me.cmbboxKind.TabIndex = 4
        '
        'lblProcedureDate
        '
        Me.lblProcedureDate.Location = New System.Drawing.Point(40, 218)
        Me.lblProcedureDate.Name = "lblProcedureDate"
        Me.lblProcedureDate.Size = New System.Drawing.Size(120, 17)
        Me.lblProcedureDate.TabIndex = 5
        Me.lblProcedureDate.Text = "Procedure Date*"
        Me.lblProcedureDate.AutoSize = True
        '
        'dtpProcedureDate
        '
        Me.dtpProcedureDate.Location = New System.Drawing.Point(200, 215)
        Me.dtpProcedureDate.Name = "dtpProcedureDate"
        Me.dtpProcedureDate.Size = New System.Drawing.Size(132, 22)
        Me.dtpProcedureDate.TabIndex = 6
        Me.dtpProcedureDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblVet
        '
        Me.lblVet.Location = New System.Drawing.Point(40, 253)
        Me.lblVet.Name = "lblVet"
        Me.lblVet.Size = New System.Drawing.Size(96, 17)
        Me.lblVet.TabIndex = 7
        Me.lblVet.Text = "Veterinarian"
        Me.lblVet.AutoSize = True
        '
        'TxtboxVet
        '
        Me.TxtboxVet.Location = New System.Drawing.Point(200, 250)
        Me.TxtboxVet.Name = "TxtboxVet"
        Me.TxtboxVet.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxVet.TabIndex = 8
        Me.TxtboxVet.Text = ""
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(40, 288)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(48, 17)
        Me.lblClinic.TabIndex = 9
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.AutoSize = True
        '
        'TxtboxClinic
        '
        Me.TxtboxClinic.Location = New System.Drawing.Point(200, 285)
        Me.TxtboxClinic.Name = "TxtboxClinic"
        Me.TxtboxClinic.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxClinic.TabIndex = 10
        Me.TxtboxClinic.Text = ""
        '
        'lblWeightMeasure
        '
        Me.lblWeightMeasure.Location = New System.Drawing.Point(500, 183)
        Me.lblWeightMeasure.Name = "lblWeightMeasure"
        Me.lblWeightMeasure.Size = New System.Drawing.Size(104, 17)
        Me.lblWeightMeasure.TabIndex = 11
        Me.lblWeightMeasure.Text = "Weight in lbs"
        Me.lblWeightMeasure.AutoSize = True
        '
        'TxtboxWeight
        '
        Me.TxtboxWeight.Location = New System.Drawing.Point(660, 180)
        Me.TxtboxWeight.Name = "TxtboxWeight"
        Me.TxtboxWeight.Size = New System.Drawing.Size(80, 22)
        Me.TxtboxWeight.TabIndex = 12
        Me.TxtboxWeight.Text = ""
        '
        'lblMicrochip
        '
        Me.lblMicrochip.Location = New System.Drawing.Point(500, 218)
        Me.lblMicrochip.Name = "lblMicrochip"
        Me.lblMicrochip.Size = New System.Drawing.Size(128, 17)
        Me.lblMicrochip.TabIndex = 13
        Me.lblMicrochip.Text = "Microchip Number"
        Me.lblMicrochip.AutoSize = True
        '
        'TxtboxMicrochip
        '
        Me.TxtboxMicrochip.Location = New System.Drawing.Point(660, 215)
        Me.TxtboxMicrochip.Name = "TxtboxMicrochip"
        Me.TxtboxMicrochip.Size = New System.Drawing.Size(250, 22)
        Me.TxtboxMicrochip.TabIndex = 14
        Me.TxtboxMicrochip.Text = ""
        '
        'lblResults
        '
        Me.lblResults.Location = New System.Drawing.Point(500, 253)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(56, 17)
        Me.lblResults.TabIndex = 15
        Me.lblResults.Text = "Results"
        Me.lblResults.AutoSize = True
        '
        'TxtboxResults
        '
        Me.TxtboxResults.Location = New System.Drawing.Point(660, 250)
        Me.TxtboxResults.Name = "TxtboxResults"
        Me.TxtboxResults.Size = New System.Drawing.Size(400, 22)
        Me.TxtboxResults.TabIndex = 16
        Me.TxtboxResults.Text = ""
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(40, 328)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(40, 17)
        Me.lblNotes.TabIndex = 17
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.AutoSize = True
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(200, 325)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(710, 150)
        Me.TxtboxNotes.TabIndex = 18
        Me.TxtboxNotes.Text = ""
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 19
        Me.lblMessage.Text = "lblMessage"
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'BtnHelp
        '
        Me.BtnHelp.Location = New System.Drawing.Point(904, 582)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 20
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(1014, 582)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 21
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1124, 582)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 22
        Me.BtnSave.Text = "Save"
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1234, 582)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 23
        Me.BtnClose.Text = "Close"
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1SingleProcedure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblProcedureKind)
        Me.Controls.Add(Me.cmbboxKind)
        Me.Controls.Add(Me.lblProcedureDate)
        Me.Controls.Add(Me.dtpProcedureDate)
        Me.Controls.Add(Me.lblVet)
        Me.Controls.Add(Me.TxtboxVet)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.TxtboxClinic)
        Me.Controls.Add(Me.lblWeightMeasure)
        Me.Controls.Add(Me.TxtboxWeight)
        Me.Controls.Add(Me.lblMicrochip)
        Me.Controls.Add(Me.TxtboxMicrochip)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.TxtboxResults)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1SingleProcedure"
        Me.Text = "Frm1SingleProcedure"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblProcedureKind As Label
    Friend WithEvents cmbboxKind As ComboBox
    Friend WithEvents lblProcedureDate As Label
    Friend WithEvents dtpProcedureDate As DateTimePicker
    Friend WithEvents lblVet As Label
    Friend WithEvents TxtboxVet As TextBox
    Friend WithEvents lblClinic As Label
    Friend WithEvents TxtboxClinic As TextBox
    Friend WithEvents lblWeightMeasure As Label
    Friend WithEvents TxtboxWeight As TextBox
    Friend WithEvents lblMicrochip As Label
    Friend WithEvents TxtboxMicrochip As TextBox
    Friend WithEvents lblResults As Label
    Friend WithEvents TxtboxResults As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
