<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1EventConnection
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
        Me.lblEvents = New System.Windows.Forms.Label()
        Me.lstboxEvents = New System.Windows.Forms.ListBox()
        Me.lblRole = New System.Windows.Forms.Label()
        Me.CmbboxNav = New System.Windows.Forms.ComboBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblEvents
        '
        Me.lblEvents.AutoSize = True
        Me.lblEvents.Location = New System.Drawing.Point(300, 90)
        Me.lblEvents.Name = "lblEvents"
        Me.lblEvents.Size = New System.Drawing.Size(100, 17)
        Me.lblEvents.TabIndex = 5
        Me.lblEvents.Text = "Event"
        '
        'lstboxEvents
        '
        Me.lstboxEvents.Location = New System.Drawing.Point(300, 110)
        Me.lstboxEvents.Name = "lstboxEvents"
        Me.lstboxEvents.Size = New System.Drawing.Size(400, 300)
        Me.lstboxEvents.TabIndex = 6
        Me.lstboxEvents.ItemHeight = 16
        '
        'lblRole
        '
        Me.lblRole.AutoSize = True
        Me.lblRole.Location = New System.Drawing.Point(740, 90)
        Me.lblRole.Name = "lblRole"
        Me.lblRole.Size = New System.Drawing.Size(100, 17)
        Me.lblRole.TabIndex = 7
        Me.lblRole.Text = "Connect As"
        '
        'CmbboxNav
        '
        Me.CmbboxNav.Location = New System.Drawing.Point(740, 110)
        Me.CmbboxNav.Name = "CmbboxNav"
        Me.CmbboxNav.Size = New System.Drawing.Size(220, 24)
        Me.CmbboxNav.TabIndex = 8
        Me.CmbboxNav.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxNav.Items.AddRange(New Object() {"Record Donation*", "Make Attendee/Participant*", "Other Contributor*"})
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1023, 583)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1EventConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 627)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblEvents)
        Me.Controls.Add(Me.lstboxEvents)
        Me.Controls.Add(Me.lblRole)
        Me.Controls.Add(Me.CmbboxNav)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1EventConnection"
        Me.Text = "Frm1EventConnection"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblEvents As Label
    Friend WithEvents lstboxEvents As ListBox
    Friend WithEvents lblRole As Label
    Friend WithEvents CmbboxNav As ComboBox
    Friend WithEvents BtnClose As Button
End Class
