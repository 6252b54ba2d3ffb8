<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1DeletePerson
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
        Me.lblRecords = New System.Windows.Forms.Label()
        Me.lblTransferTo = New System.Windows.Forms.Label()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Location = New System.Drawing.Point(500, 11)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.TabIndex = 144
        Me.lblObjectIdentification.Text = "object identification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.TabStop = False
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Location = New System.Drawing.Point(1040, 11)
        Me.picboxPhoto.Size = New System.Drawing.Size(175, 133)
        '
        'lblRecords
        '
        Me.lblRecords.AutoSize = True
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Location = New System.Drawing.Point(16, 150)
        Me.lblRecords.Text = "records"
        '
        'lblTransferTo
        '
        Me.lblTransferTo.AutoSize = True
        Me.lblTransferTo.Name = "lblTransferTo"
        Me.lblTransferTo.Location = New System.Drawing.Point(16, 300)
        Me.lblTransferTo.Text = "Move the records to:"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Location = New System.Drawing.Point(16, 330)
        Me.lblLastName.Text = "Last Name"
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Location = New System.Drawing.Point(110, 327)
        Me.TxtboxLastName.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxLastName.TabIndex = 1
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.MultiSelect = False
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.Location = New System.Drawing.Point(280, 150)
        Me.DgvPeople.Size = New System.Drawing.Size(940, 410)
        Me.DgvPeople.TabIndex = 2
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Location = New System.Drawing.Point(16, 596)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnDelete
        '
        Me.BtnDelete.UseVisualStyleBackColor = True
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Location = New System.Drawing.Point(860, 586)
        Me.BtnDelete.Size = New System.Drawing.Size(150, 38)
        Me.BtnDelete.TabIndex = 40
        Me.BtnDelete.Text = "Move and Delete"
        '
        'BtnHelp
        '
        Me.BtnHelp.UseVisualStyleBackColor = True
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Location = New System.Drawing.Point(1020, 586)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 41
        Me.BtnHelp.Text = "Help"
        '
        'BtnClose
        '
        Me.BtnClose.UseVisualStyleBackColor = True
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Location = New System.Drawing.Point(1128, 586)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 42
        Me.BtnClose.Text = "Close"
        '
        'Frm1DeletePerson
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblRecords)
        Me.Controls.Add(Me.lblTransferTo)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.TxtboxLastName)
        Me.Controls.Add(Me.DgvPeople)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1DeletePerson"
        Me.Text = "Frm1DeletePerson"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblRecords As Label
    Friend WithEvents lblTransferTo As Label
    Friend WithEvents lblLastName As Label
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
End Class
