<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1SingleAnimalBehaviors
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblRecordedBehaviors = New System.Windows.Forms.Label()
        Me.dgvAnimalBehaviors = New System.Windows.Forms.DataGridView()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.lblAnimalTypeBehaviors = New System.Windows.Forms.Label()
        Me.dgvBehaviors = New System.Windows.Forms.DataGridView()
        Me.rbUnassignedYes = New System.Windows.Forms.RadioButton()
        Me.rbUnassignedNo = New System.Windows.Forms.RadioButton()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.TxtboxComments = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAnimalBehaviors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvBehaviors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(560, 11)
        Me.lblTitle.Name = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Text = "object identification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(1080, 11)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(130, 110)
        Me.picboxPhoto.TabIndex = 1
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(40, 130)
        Me.lblMessage.Name = "lblMessage"
        '
        'lblRecordedBehaviors
        '
        Me.lblRecordedBehaviors.AutoSize = True
        Me.lblRecordedBehaviors.Location = New System.Drawing.Point(40, 170)
        Me.lblRecordedBehaviors.Name = "lblRecordedBehaviors"
        Me.lblRecordedBehaviors.Text = "Recorded Behaviors"
        '
        'dgvAnimalBehaviors
        '
        Me.dgvAnimalBehaviors.Location = New System.Drawing.Point(40, 195)
        Me.dgvAnimalBehaviors.Name = "dgvAnimalBehaviors"
        Me.dgvAnimalBehaviors.Size = New System.Drawing.Size(560, 330)
        Me.dgvAnimalBehaviors.TabIndex = 2
        Me.dgvAnimalBehaviors.AllowUserToAddRows = False
        Me.dgvAnimalBehaviors.AllowUserToDeleteRows = False
        Me.dgvAnimalBehaviors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAnimalBehaviors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAnimalBehaviors.ReadOnly = True
        Me.dgvAnimalBehaviors.RowHeadersWidth = 51
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(40, 535)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 32)
        Me.BtnEdit.TabIndex = 3
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(150, 535)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(100, 32)
        Me.BtnDelete.TabIndex = 4
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'lblAnimalTypeBehaviors
        '
        Me.lblAnimalTypeBehaviors.AutoSize = True
        Me.lblAnimalTypeBehaviors.Location = New System.Drawing.Point(640, 170)
        Me.lblAnimalTypeBehaviors.Name = "lblAnimalTypeBehaviors"
        Me.lblAnimalTypeBehaviors.Text = "Behaviors"
        '
        'dgvBehaviors
        '
        Me.dgvBehaviors.Location = New System.Drawing.Point(640, 195)
        Me.dgvBehaviors.Name = "dgvBehaviors"
        Me.dgvBehaviors.Size = New System.Drawing.Size(300, 330)
        Me.dgvBehaviors.TabIndex = 5
        Me.dgvBehaviors.AllowUserToAddRows = False
        Me.dgvBehaviors.AllowUserToDeleteRows = False
        Me.dgvBehaviors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvBehaviors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBehaviors.ReadOnly = True
        Me.dgvBehaviors.RowHeadersWidth = 51
        '
        'rbUnassignedYes
        '
        Me.rbUnassignedYes.AutoSize = True
        Me.rbUnassignedYes.Location = New System.Drawing.Point(960, 200)
        Me.rbUnassignedYes.Name = "rbUnassignedYes"
        Me.rbUnassignedYes.TabIndex = 6
        Me.rbUnassignedYes.Text = "Yes"
        '
        'rbUnassignedNo
        '
        Me.rbUnassignedNo.AutoSize = True
        Me.rbUnassignedNo.Location = New System.Drawing.Point(960, 230)
        Me.rbUnassignedNo.Name = "rbUnassignedNo"
        Me.rbUnassignedNo.TabIndex = 7
        Me.rbUnassignedNo.Text = "No"
        '
        'lblComment
        '
        Me.lblComment.AutoSize = True
        Me.lblComment.Location = New System.Drawing.Point(960, 270)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Text = "Comments"
        '
        'TxtboxComments
        '
        Me.TxtboxComments.Location = New System.Drawing.Point(960, 295)
        Me.TxtboxComments.Name = "TxtboxComments"
        Me.TxtboxComments.Size = New System.Drawing.Size(230, 22)
        Me.TxtboxComments.TabIndex = 8
        Me.TxtboxComments.MaxLength = 20
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(960, 570)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 32)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1090, 570)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 32)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1SingleAnimalBehaviors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblRecordedBehaviors)
        Me.Controls.Add(Me.dgvAnimalBehaviors)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.lblAnimalTypeBehaviors)
        Me.Controls.Add(Me.dgvBehaviors)
        Me.Controls.Add(Me.rbUnassignedYes)
        Me.Controls.Add(Me.rbUnassignedNo)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.TxtboxComments)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1SingleAnimalBehaviors"
        Me.Text = "Frm1SingleAnimalBehaviors"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAnimalBehaviors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvBehaviors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblRecordedBehaviors As Label
    Friend WithEvents dgvAnimalBehaviors As DataGridView
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents lblAnimalTypeBehaviors As Label
    Friend WithEvents dgvBehaviors As DataGridView
    Friend WithEvents rbUnassignedYes As RadioButton
    Friend WithEvents rbUnassignedNo As RadioButton
    Friend WithEvents lblComment As Label
    Friend WithEvents TxtboxComments As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
End Class
