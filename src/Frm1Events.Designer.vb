<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Events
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
        Me.dgvEvents = New System.Windows.Forms.DataGridView()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnPersonnel = New System.Windows.Forms.Button()
        Me.BtnSponsorshipLevels = New System.Windows.Forms.Button()
        Me.BtnAuctionItems = New System.Windows.Forms.Button()
        Me.BtnRaffleItems = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.components = New System.ComponentModel.Container()
        Me.PicboxAttachments = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicboxAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(520, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 590)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "lblMessage"
        '
        'dgvEvents
        '
        Me.dgvEvents.AllowUserToAddRows = False
        Me.dgvEvents.AllowUserToDeleteRows = False
        Me.dgvEvents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEvents.Location = New System.Drawing.Point(150, 110)
        Me.dgvEvents.MultiSelect = False
        Me.dgvEvents.Name = "dgvEvents"
        Me.dgvEvents.ReadOnly = True
        Me.dgvEvents.Size = New System.Drawing.Size(820, 400)
        Me.dgvEvents.TabIndex = 1
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Location = New System.Drawing.Point(150, 70)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(100, 32)
        Me.BtnAddNew.TabIndex = 2
        Me.BtnAddNew.Text = "Add New"
        Me.BtnAddNew.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(256, 70)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 32)
        Me.BtnEdit.TabIndex = 3
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnPersonnel
        '
        Me.BtnPersonnel.Location = New System.Drawing.Point(150, 520)
        Me.BtnPersonnel.Name = "BtnPersonnel"
        Me.BtnPersonnel.Size = New System.Drawing.Size(190, 32)
        Me.BtnPersonnel.TabIndex = 4
        Me.BtnPersonnel.Text = "Connect PCOs to Event"
        Me.BtnPersonnel.UseVisualStyleBackColor = True
        '
        'BtnSponsorshipLevels
        '
        Me.BtnSponsorshipLevels.Location = New System.Drawing.Point(346, 520)
        Me.BtnSponsorshipLevels.Name = "BtnSponsorshipLevels"
        Me.BtnSponsorshipLevels.Size = New System.Drawing.Size(190, 32)
        Me.BtnSponsorshipLevels.TabIndex = 5
        Me.BtnSponsorshipLevels.Text = "Sponsorship Levels"
        Me.BtnSponsorshipLevels.UseVisualStyleBackColor = True
        '
        'BtnAuctionItems
        '
        Me.BtnAuctionItems.Location = New System.Drawing.Point(542, 520)
        Me.BtnAuctionItems.Name = "BtnAuctionItems"
        Me.BtnAuctionItems.Size = New System.Drawing.Size(190, 32)
        Me.BtnAuctionItems.TabIndex = 6
        Me.BtnAuctionItems.Text = "Auction Items"
        Me.BtnAuctionItems.UseVisualStyleBackColor = True
        '
        'BtnRaffleItems
        '
        Me.BtnRaffleItems.Location = New System.Drawing.Point(738, 520)
        Me.BtnRaffleItems.Name = "BtnRaffleItems"
        Me.BtnRaffleItems.Size = New System.Drawing.Size(190, 32)
        Me.BtnRaffleItems.TabIndex = 7
        Me.BtnRaffleItems.Text = "Raffle Items"
        Me.BtnRaffleItems.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1023, 583)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 8
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'PicboxAttachments
        '
        Me.PicboxAttachments.Location = New System.Drawing.Point(990, 110)
        Me.PicboxAttachments.Name = "PicboxAttachments"
        Me.PicboxAttachments.Size = New System.Drawing.Size(40, 37)
        Me.PicboxAttachments.TabIndex = 9
        Me.PicboxAttachments.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicboxAttachments, "Photos, Documents, etc.")
        '
        'Frm1Events
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 627)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.dgvEvents)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnPersonnel)
        Me.Controls.Add(Me.BtnSponsorshipLevels)
        Me.Controls.Add(Me.BtnAuctionItems)
        Me.Controls.Add(Me.BtnRaffleItems)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.PicboxAttachments)
        Me.Name = "Frm1Events"
        Me.Text = "Frm1Events"
        CType(Me.dgvEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicboxAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents dgvEvents As DataGridView
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnPersonnel As Button
    Friend WithEvents BtnSponsorshipLevels As Button
    Friend WithEvents BtnAuctionItems As Button
    Friend WithEvents BtnRaffleItems As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents PicboxAttachments As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
