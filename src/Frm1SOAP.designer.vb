<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1SOAP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1SOAP))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.BtnWeightHistory = New System.Windows.Forms.Button()
        Me.TxtboxPlan = New System.Windows.Forms.TextBox()
        Me.lblPlan = New System.Windows.Forms.Label()
        Me.TxtboxAssessment = New System.Windows.Forms.TextBox()
        Me.lblAssessment = New System.Windows.Forms.Label()
        Me.TxtboxObjective = New System.Windows.Forms.TextBox()
        Me.lblObjective = New System.Windows.Forms.Label()
        Me.TxtboxSubjective = New System.Windows.Forms.TextBox()
        Me.lblSubjective = New System.Windows.Forms.Label()
        Me.TxtboxWeight = New System.Windows.Forms.TextBox()
        Me.dtpSOAPDate = New System.Windows.Forms.DateTimePicker()
        Me.lblWeightMeasure = New System.Windows.Forms.Label()
        Me.lblVetAndClinic = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.cmdMeds = New System.Windows.Forms.Button()
        Me.pnCenterContent.SuspendLayout()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(651, 11)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Size = New System.Drawing.Size(176, 25)
        Me.lblObjectIdentification.TabIndex = 144
        Me.lblObjectIdentification.Text = "object identification"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 683)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.SystemColors.Control
        Me.pnCenterContent.Controls.Add(Me.BtnWeightHistory)
        Me.pnCenterContent.Controls.Add(Me.TxtboxPlan)
        Me.pnCenterContent.Controls.Add(Me.lblPlan)
        Me.pnCenterContent.Controls.Add(Me.TxtboxAssessment)
        Me.pnCenterContent.Controls.Add(Me.lblAssessment)
        Me.pnCenterContent.Controls.Add(Me.TxtboxObjective)
        Me.pnCenterContent.Controls.Add(Me.lblObjective)
        Me.pnCenterContent.Controls.Add(Me.TxtboxSubjective)
        Me.pnCenterContent.Controls.Add(Me.lblSubjective)
        Me.pnCenterContent.Controls.Add(Me.TxtboxWeight)
        Me.pnCenterContent.Controls.Add(Me.dtpSOAPDate)
        Me.pnCenterContent.Controls.Add(Me.lblWeightMeasure)
        Me.pnCenterContent.Controls.Add(Me.lblVetAndClinic)
        Me.pnCenterContent.Location = New System.Drawing.Point(32, 124)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(1181, 514)
        Me.pnCenterContent.TabIndex = 5
        '
        'BtnWeightHistory
        '
        Me.BtnWeightHistory.Location = New System.Drawing.Point(1045, 69)
        Me.BtnWeightHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnWeightHistory.Name = "BtnWeightHistory"
        Me.BtnWeightHistory.Size = New System.Drawing.Size(112, 32)
        Me.BtnWeightHistory.TabIndex = 298
        Me.BtnWeightHistory.Text = "Weight History"
        '
        'TxtboxPlan
        '
        Me.TxtboxPlan.Location = New System.Drawing.Point(159, 399)
        Me.TxtboxPlan.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxPlan.Multiline = True
        Me.TxtboxPlan.Name = "TxtboxPlan"
        Me.TxtboxPlan.Size = New System.Drawing.Size(999, 79)
        Me.TxtboxPlan.TabIndex = 3
        '
        'lblPlan
        '
        Me.lblPlan.AutoSize = True
        Me.lblPlan.BackColor = System.Drawing.Color.Transparent
        Me.lblPlan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlan.Location = New System.Drawing.Point(85, 391)
        Me.lblPlan.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPlan.Name = "lblPlan"
        Me.lblPlan.Size = New System.Drawing.Size(59, 25)
        Me.lblPlan.TabIndex = 160
        Me.lblPlan.Text = "Plan*"
        '
        'TxtboxAssessment
        '
        Me.TxtboxAssessment.Location = New System.Drawing.Point(159, 309)
        Me.TxtboxAssessment.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAssessment.Multiline = True
        Me.TxtboxAssessment.Name = "TxtboxAssessment"
        Me.TxtboxAssessment.Size = New System.Drawing.Size(999, 79)
        Me.TxtboxAssessment.TabIndex = 2
        '
        'lblAssessment
        '
        Me.lblAssessment.AutoSize = True
        Me.lblAssessment.BackColor = System.Drawing.Color.Transparent
        Me.lblAssessment.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssessment.Location = New System.Drawing.Point(9, 313)
        Me.lblAssessment.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAssessment.Name = "lblAssessment"
        Me.lblAssessment.Size = New System.Drawing.Size(128, 25)
        Me.lblAssessment.TabIndex = 158
        Me.lblAssessment.Text = "Assessment*"
        '
        'TxtboxObjective
        '
        Me.TxtboxObjective.Location = New System.Drawing.Point(157, 219)
        Me.TxtboxObjective.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxObjective.Multiline = True
        Me.TxtboxObjective.Name = "TxtboxObjective"
        Me.TxtboxObjective.Size = New System.Drawing.Size(999, 79)
        Me.TxtboxObjective.TabIndex = 1
        '
        'lblObjective
        '
        Me.lblObjective.AutoSize = True
        Me.lblObjective.BackColor = System.Drawing.Color.Transparent
        Me.lblObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjective.Location = New System.Drawing.Point(40, 225)
        Me.lblObjective.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblObjective.Name = "lblObjective"
        Me.lblObjective.Size = New System.Drawing.Size(102, 25)
        Me.lblObjective.TabIndex = 156
        Me.lblObjective.Text = "Objective*"
        '
        'TxtboxSubjective
        '
        Me.TxtboxSubjective.Location = New System.Drawing.Point(157, 127)
        Me.TxtboxSubjective.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxSubjective.Multiline = True
        Me.TxtboxSubjective.Name = "TxtboxSubjective"
        Me.TxtboxSubjective.Size = New System.Drawing.Size(999, 79)
        Me.TxtboxSubjective.TabIndex = 0
        '
        'lblSubjective
        '
        Me.lblSubjective.AutoSize = True
        Me.lblSubjective.BackColor = System.Drawing.Color.Transparent
        Me.lblSubjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubjective.Location = New System.Drawing.Point(29, 135)
        Me.lblSubjective.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubjective.Name = "lblSubjective"
        Me.lblSubjective.Size = New System.Drawing.Size(111, 25)
        Me.lblSubjective.TabIndex = 154
        Me.lblSubjective.Text = "Subjective*"
        '
        'TxtboxWeight
        '
        Me.TxtboxWeight.Location = New System.Drawing.Point(432, 16)
        Me.TxtboxWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxWeight.Name = "TxtboxWeight"
        Me.TxtboxWeight.Size = New System.Drawing.Size(57, 22)
        Me.TxtboxWeight.TabIndex = 148
        Me.TxtboxWeight.TabStop = False
        '
        'dtpSOAPDate
        '
        Me.dtpSOAPDate.Location = New System.Drawing.Point(24, 16)
        Me.dtpSOAPDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpSOAPDate.Name = "dtpSOAPDate"
        Me.dtpSOAPDate.Size = New System.Drawing.Size(265, 22)
        Me.dtpSOAPDate.TabIndex = 147
        Me.dtpSOAPDate.TabStop = False
        '
        'lblWeightMeasure
        '
        Me.lblWeightMeasure.AutoSize = True
        Me.lblWeightMeasure.BackColor = System.Drawing.Color.Transparent
        Me.lblWeightMeasure.Location = New System.Drawing.Point(316, 20)
        Me.lblWeightMeasure.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWeightMeasure.Name = "lblWeightMeasure"
        Me.lblWeightMeasure.Size = New System.Drawing.Size(89, 17)
        Me.lblWeightMeasure.TabIndex = 146
        Me.lblWeightMeasure.Text = "Weight in lbs"
        '
        'lblVetAndClinic
        '
        Me.lblVetAndClinic.AutoSize = True
        Me.lblVetAndClinic.BackColor = System.Drawing.Color.Transparent
        Me.lblVetAndClinic.Location = New System.Drawing.Point(765, 16)
        Me.lblVetAndClinic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVetAndClinic.Name = "lblVetAndClinic"
        Me.lblVetAndClinic.Size = New System.Drawing.Size(94, 17)
        Me.lblVetAndClinic.TabIndex = 145
        Me.lblVetAndClinic.Text = "Vet and Clinic"
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(913, 669)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.Location = New System.Drawing.Point(1129, 669)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 17
        Me.BtnSave.Text = "Save"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1237, 669)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'picboxPhoto
        '
        Me.picboxPhoto.InitialImage = Nothing
        Me.picboxPhoto.Location = New System.Drawing.Point(1139, 5)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 298
        Me.picboxPhoto.TabStop = False
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1021, 669)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 299
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'cmdMeds
        '
        Me.cmdMeds.Location = New System.Drawing.Point(805, 669)
        Me.cmdMeds.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMeds.Name = "cmdMeds"
        Me.cmdMeds.Size = New System.Drawing.Size(100, 38)
        Me.cmdMeds.TabIndex = 300
        Me.cmdMeds.Text = "Prescribe"
        Me.ToolTip1.SetToolTip(Me.cmdMeds, "Save the SOAP and add a prescription")
        Me.cmdMeds.UseVisualStyleBackColor = True
        '
        'Frm1SOAP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 713)
        Me.Controls.Add(Me.cmdMeds)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1SOAP"
        Me.Text = "Frm1SOAP"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents lblWeightMeasure As Label
    Friend WithEvents lblVetAndClinic As Label
    Friend WithEvents dtpSOAPDate As DateTimePicker
    Friend WithEvents TxtboxWeight As TextBox
    Friend WithEvents lblSubjective As Label
    Friend WithEvents TxtboxSubjective As TextBox
    Friend WithEvents lblObjective As Label
    Friend WithEvents TxtboxObjective As TextBox
    Friend WithEvents lblAssessment As Label
    Friend WithEvents TxtboxAssessment As TextBox
    Friend WithEvents lblPlan As Label
    Friend WithEvents TxtboxPlan As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnWeightHistory As Button
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents cmdMeds As Button
End Class
