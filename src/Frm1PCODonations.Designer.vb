<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1PCODonations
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1PCODonations))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblCountOfDonations = New System.Windows.Forms.Label()
        Me.lblDonationCount = New System.Windows.Forms.Label()
        Me.lblTotalOfDonations = New System.Windows.Forms.Label()
        Me.lblDonationTotal = New System.Windows.Forms.Label()
        Me.BtnAddNew = New System.Windows.Forms.PictureBox()
        Me.dgvPCODonations = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnDelete = New System.Windows.Forms.PictureBox()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPCODonations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(16, 596)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblCountOfDonations
        '
        Me.lblCountOfDonations.AutoSize = True
        Me.lblCountOfDonations.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountOfDonations.Location = New System.Drawing.Point(190, 528)
        Me.lblCountOfDonations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCountOfDonations.Name = "lblCountOfDonations"
        Me.lblCountOfDonations.Size = New System.Drawing.Size(135, 20)
        Me.lblCountOfDonations.TabIndex = 177
        Me.lblCountOfDonations.Text = "No of Donations:"
        '
        'lblDonationCount
        '
        Me.lblDonationCount.AutoSize = True
        Me.lblDonationCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonationCount.Location = New System.Drawing.Point(360, 528)
        Me.lblDonationCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDonationCount.Name = "lblDonationCount"
        Me.lblDonationCount.Size = New System.Drawing.Size(118, 20)
        Me.lblDonationCount.TabIndex = 176
        Me.lblDonationCount.Text = "donation count"
        '
        'lblTotalOfDonations
        '
        Me.lblTotalOfDonations.AutoSize = True
        Me.lblTotalOfDonations.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalOfDonations.Location = New System.Drawing.Point(190, 553)
        Me.lblTotalOfDonations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotalOfDonations.Name = "lblTotalOfDonations"
        Me.lblTotalOfDonations.Size = New System.Drawing.Size(151, 20)
        Me.lblTotalOfDonations.TabIndex = 175
        Me.lblTotalOfDonations.Text = "Total of Donations:"
        '
        'lblDonationTotal
        '
        Me.lblDonationTotal.AutoSize = True
        Me.lblDonationTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonationTotal.Location = New System.Drawing.Point(360, 553)
        Me.lblDonationTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDonationTotal.Name = "lblDonationTotal"
        Me.lblDonationTotal.Size = New System.Drawing.Size(109, 20)
        Me.lblDonationTotal.TabIndex = 174
        Me.lblDonationTotal.Text = "donation total"
        '
        'BtnAddNew
        '
        Me.BtnAddNew.BackgroundImage = CType(resources.GetObject("BtnAddNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddNew.Location = New System.Drawing.Point(990, 104)
        Me.BtnAddNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(40, 37)
        Me.BtnAddNew.TabIndex = 166
        Me.BtnAddNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnAddNew, "Add New Donation")
        '
        'dgvPCODonations
        '
        Me.dgvPCODonations.AllowUserToAddRows = False
        Me.dgvPCODonations.AllowUserToDeleteRows = False
        Me.dgvPCODonations.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvPCODonations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPCODonations.Location = New System.Drawing.Point(176, 145)
        Me.dgvPCODonations.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvPCODonations.MultiSelect = False
        Me.dgvPCODonations.Name = "dgvPCODonations"
        Me.dgvPCODonations.ReadOnly = True
        Me.dgvPCODonations.RowHeadersWidth = 51
        Me.dgvPCODonations.Size = New System.Drawing.Size(951, 367)
        Me.dgvPCODonations.TabIndex = 164
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1128, 586)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1236, 586)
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
        Me.picboxPhoto.ErrorImage = Nothing
        Me.picboxPhoto.InitialImage = Nothing
        Me.picboxPhoto.Location = New System.Drawing.Point(1168, 11)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(175, 133)
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picboxPhoto.TabIndex = 147
        Me.picboxPhoto.TabStop = False
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1038, 104)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 179
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Add Multiple PCOs")
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1087, 104)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(40, 37)
        Me.BtnDelete.TabIndex = 178
        Me.BtnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDelete, "Details")
        '
        'Frm1PCODonations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.lblCountOfDonations)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblDonationCount)
        Me.Controls.Add(Me.lblTotalOfDonations)
        Me.Controls.Add(Me.lblDonationTotal)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.dgvPCODonations)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.lblTitle)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1PCODonations"
        Me.Text = "Frm1PCODonations"
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPCODonations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnAddNew As PictureBox
    Friend WithEvents dgvPCODonations As DataGridView
    Friend WithEvents lblCountOfDonations As Label
    Friend WithEvents lblDonationCount As Label
    Friend WithEvents lblTotalOfDonations As Label
    Friend WithEvents lblDonationTotal As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnDelete As PictureBox
End Class
