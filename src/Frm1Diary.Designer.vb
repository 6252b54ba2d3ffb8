<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Diary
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
        Me.dgvDiary = New System.Windows.Forms.DataGridView()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDiary, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'dgvDiary
        '
        Me.dgvDiary.Location = New System.Drawing.Point(137, 170)
        Me.dgvDiary.Name = "dgvDiary"
        Me.dgvDiary.Size = New System.Drawing.Size(900, 360)
        Me.dgvDiary.TabIndex = 2
        Me.dgvDiary.AllowUserToAddRows = False
        Me.dgvDiary.AllowUserToDeleteRows = False
        Me.dgvDiary.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvDiary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDiary.ReadOnly = True
        Me.dgvDiary.RowHeadersWidth = 51
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Location = New System.Drawing.Point(137, 540)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(100, 32)
        Me.BtnAddNew.TabIndex = 3
        Me.BtnAddNew.Text = "Add"
        Me.BtnAddNew.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(247, 540)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 32)
        Me.BtnEdit.TabIndex = 4
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1090, 570)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 32)
        Me.BtnClose.TabIndex = 5
        Me.BtnClose.Text = "Done"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Diary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.dgvDiary)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Diary"
        Me.Text = "Frm1Diary"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDiary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents dgvDiary As DataGridView
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnClose As Button
End Class
