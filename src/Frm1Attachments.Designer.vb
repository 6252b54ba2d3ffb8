<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Attachments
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
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnOpen = New System.Windows.Forms.Button()
        Me.dgvAttachments = New System.Windows.Forms.DataGridView()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'BtnAddNew
        '
        Me.BtnAddNew.Location = New System.Drawing.Point(250, 70)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(100, 32)
        Me.BtnAddNew.TabIndex = 5
        Me.BtnAddNew.Text = "Add New"
        Me.BtnAddNew.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(356, 70)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 32)
        Me.BtnEdit.TabIndex = 6
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(462, 70)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(100, 32)
        Me.BtnDelete.TabIndex = 7
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnOpen
        '
        Me.BtnOpen.Location = New System.Drawing.Point(568, 70)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(140, 32)
        Me.BtnOpen.TabIndex = 8
        Me.BtnOpen.Text = "Open Document"
        Me.BtnOpen.UseVisualStyleBackColor = True
        '
        'dgvAttachments
        '
        Me.dgvAttachments.Location = New System.Drawing.Point(250, 110)
        Me.dgvAttachments.Name = "dgvAttachments"
        Me.dgvAttachments.Size = New System.Drawing.Size(820, 400)
        Me.dgvAttachments.TabIndex = 9
        Me.dgvAttachments.AllowUserToAddRows = False
        Me.dgvAttachments.AllowUserToDeleteRows = False
        Me.dgvAttachments.ReadOnly = True
        Me.dgvAttachments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAttachments.MultiSelect = False
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1023, 583)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Attachments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 627)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnOpen)
        Me.Controls.Add(Me.dgvAttachments)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Attachments"
        Me.Text = "Frm1Attachments"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnOpen As Button
    Friend WithEvents dgvAttachments As DataGridView
    Friend WithEvents BtnClose As Button
End Class
