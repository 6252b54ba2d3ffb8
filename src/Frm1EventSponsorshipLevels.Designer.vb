<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1EventSponsorshipLevels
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
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.dgvLevels = New System.Windows.Forms.DataGridView()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.numupdLevel = New System.Windows.Forms.NumericUpDown()
        Me.lblName = New System.Windows.Forms.Label()
        Me.TxtboxName = New System.Windows.Forms.TextBox()
        Me.lblCriteria = New System.Windows.Forms.Label()
        Me.TxtboxCriteria = New System.Windows.Forms.TextBox()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numupdLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(500, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(13, 590)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.Text = "lblMessage"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Size = New System.Drawing.Size(200, 60)
        Me.lblObjectIdentification.TabIndex = 3
        Me.lblObjectIdentification.Text = "object identification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(16, 80)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(150, 130)
        Me.picboxPhoto.TabIndex = 4
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.TabStop = False
        '
        'dgvLevels
        '
        Me.dgvLevels.Location = New System.Drawing.Point(300, 110)
        Me.dgvLevels.Name = "dgvLevels"
        Me.dgvLevels.Size = New System.Drawing.Size(560, 250)
        Me.dgvLevels.TabIndex = 5
        Me.dgvLevels.AllowUserToAddRows = False
        Me.dgvLevels.AllowUserToDeleteRows = False
        Me.dgvLevels.ReadOnly = True
        Me.dgvLevels.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'lblLevel
        '
        Me.lblLevel.AutoSize = True
        Me.lblLevel.Location = New System.Drawing.Point(300, 383)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(100, 17)
        Me.lblLevel.TabIndex = 6
        Me.lblLevel.Text = "Level"
        '
        'numupdLevel
        '
        Me.numupdLevel.Location = New System.Drawing.Point(420, 380)
        Me.numupdLevel.Name = "numupdLevel"
        Me.numupdLevel.Size = New System.Drawing.Size(80, 22)
        Me.numupdLevel.TabIndex = 7
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(300, 417)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(100, 17)
        Me.lblName.TabIndex = 8
        Me.lblName.Text = "Name*"
        '
        'TxtboxName
        '
        Me.TxtboxName.Location = New System.Drawing.Point(420, 414)
        Me.TxtboxName.Name = "TxtboxName"
        Me.TxtboxName.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxName.TabIndex = 9
        '
        'lblCriteria
        '
        Me.lblCriteria.AutoSize = True
        Me.lblCriteria.Location = New System.Drawing.Point(300, 451)
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Size = New System.Drawing.Size(100, 17)
        Me.lblCriteria.TabIndex = 10
        Me.lblCriteria.Text = "Criteria"
        '
        'TxtboxCriteria
        '
        Me.TxtboxCriteria.Location = New System.Drawing.Point(420, 448)
        Me.TxtboxCriteria.Name = "TxtboxCriteria"
        Me.TxtboxCriteria.Size = New System.Drawing.Size(300, 60)
        Me.TxtboxCriteria.TabIndex = 11
        Me.TxtboxCriteria.Multiline = True
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Location = New System.Drawing.Point(420, 520)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(140, 32)
        Me.BtnAddNew.TabIndex = 12
        Me.BtnAddNew.Text = "Add Level"
        Me.BtnAddNew.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(580, 520)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(140, 32)
        Me.BtnDelete.TabIndex = 13
        Me.BtnDelete.Text = "Delete All Levels"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1023, 583)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 14
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1EventSponsorshipLevels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 627)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.dgvLevels)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.numupdLevel)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.TxtboxName)
        Me.Controls.Add(Me.lblCriteria)
        Me.Controls.Add(Me.TxtboxCriteria)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1EventSponsorshipLevels"
        Me.Text = "Frm1EventSponsorshipLevels"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numupdLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents dgvLevels As DataGridView
    Friend WithEvents lblLevel As Label
    Friend WithEvents numupdLevel As NumericUpDown
    Friend WithEvents lblName As Label
    Friend WithEvents TxtboxName As TextBox
    Friend WithEvents lblCriteria As Label
    Friend WithEvents TxtboxCriteria As TextBox
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnClose As Button
End Class
