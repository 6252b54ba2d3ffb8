<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AuctionItems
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AuctionItems))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.BtnSwitchRaffle = New System.Windows.Forms.Button()
        Me.dgvItems = New System.Windows.Forms.DataGridView()
        Me.BtnGo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numupdwnNewGrp = New System.Windows.Forms.NumericUpDown()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnDelete = New System.Windows.Forms.PictureBox()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        CType(Me.dgvItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numupdwnNewGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 598)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1095, 235)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Size = New System.Drawing.Size(163, 28)
        Me.BtnCopySelection.TabIndex = 161
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'BtnSwitchRaffle
        '
        Me.BtnSwitchRaffle.Location = New System.Drawing.Point(1095, 188)
        Me.BtnSwitchRaffle.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSwitchRaffle.Name = "BtnSwitchRaffle"
        Me.BtnSwitchRaffle.Size = New System.Drawing.Size(163, 28)
        Me.BtnSwitchRaffle.TabIndex = 160
        Me.BtnSwitchRaffle.Text = "Switch to Raffle Item"
        Me.BtnSwitchRaffle.UseVisualStyleBackColor = True
        '
        'dgvItems
        '
        Me.dgvItems.AllowUserToAddRows = False
        Me.dgvItems.AllowUserToDeleteRows = False
        Me.dgvItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItems.Location = New System.Drawing.Point(71, 150)
        Me.dgvItems.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvItems.Name = "dgvItems"
        Me.dgvItems.ReadOnly = True
        Me.dgvItems.RowHeadersWidth = 51
        Me.dgvItems.Size = New System.Drawing.Size(997, 386)
        Me.dgvItems.TabIndex = 158
        '
        'BtnGo
        '
        Me.BtnGo.Location = New System.Drawing.Point(1199, 339)
        Me.BtnGo.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.Size = New System.Drawing.Size(59, 28)
        Me.BtnGo.TabIndex = 156
        Me.BtnGo.Text = "Go"
        Me.BtnGo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1085, 301)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 17)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Move To Group"
        '
        'numupdwnNewGrp
        '
        Me.numupdwnNewGrp.Location = New System.Drawing.Point(1199, 301)
        Me.numupdwnNewGrp.Margin = New System.Windows.Forms.Padding(4)
        Me.numupdwnNewGrp.Name = "numupdwnNewGrp"
        Me.numupdwnNewGrp.Size = New System.Drawing.Size(64, 22)
        Me.numupdwnNewGrp.TabIndex = 153
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1023, 587)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 156
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.Location = New System.Drawing.Point(1131, 587)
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
        Me.BtnClose.Location = New System.Drawing.Point(1243, 587)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(973, 109)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 162
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit")
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1023, 109)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(40, 37)
        Me.BtnDelete.TabIndex = 168
        Me.BtnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDelete, "Delete")
        '
        'picboxPhoto
        '
        Me.picboxPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picboxPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picboxPhoto.ErrorImage = Nothing
        Me.picboxPhoto.InitialImage = Nothing
        Me.picboxPhoto.Location = New System.Drawing.Point(1162, 5)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(150, 130)
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picboxPhoto.TabIndex = 155
        Me.picboxPhoto.TabStop = False
        '
        'Frm1AuctionItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnCopySelection)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnSwitchRaffle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.dgvItems)
        Me.Controls.Add(Me.BtnGo)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.numupdwnNewGrp)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AuctionItems"
        Me.Text = "Frm1AuctionItems"
        CType(Me.dgvItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numupdwnNewGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnGo As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents numupdwnNewGrp As NumericUpDown
    Friend WithEvents dgvItems As DataGridView
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents BtnSwitchRaffle As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnDelete As PictureBox
End Class
