<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1MultipleAnimalBehaviors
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MultipleAnimalBehaviors))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.rbUnassignedNo = New System.Windows.Forms.RadioButton()
        Me.rbUnassignedYes = New System.Windows.Forms.RadioButton()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.TxtboxComments = New System.Windows.Forms.TextBox()
        Me.lblAnimalTypeBehaviors = New System.Windows.Forms.Label()
        Me.dgvBehaviors = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.pnCenterContent.SuspendLayout()
        CType(Me.dgvBehaviors, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 585)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.SystemColors.Control
        Me.pnCenterContent.Controls.Add(Me.rbUnassignedNo)
        Me.pnCenterContent.Controls.Add(Me.rbUnassignedYes)
        Me.pnCenterContent.Controls.Add(Me.lblComment)
        Me.pnCenterContent.Controls.Add(Me.TxtboxComments)
        Me.pnCenterContent.Controls.Add(Me.lblAnimalTypeBehaviors)
        Me.pnCenterContent.Controls.Add(Me.dgvBehaviors)
        Me.pnCenterContent.Controls.Add(Me.Label2)
        Me.pnCenterContent.Location = New System.Drawing.Point(156, 98)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(1052, 464)
        Me.pnCenterContent.TabIndex = 5
        '
        'rbUnassignedNo
        '
        Me.rbUnassignedNo.AutoSize = True
        Me.rbUnassignedNo.Location = New System.Drawing.Point(661, 330)
        Me.rbUnassignedNo.Margin = New System.Windows.Forms.Padding(4)
        Me.rbUnassignedNo.Name = "rbUnassignedNo"
        Me.rbUnassignedNo.Size = New System.Drawing.Size(47, 21)
        Me.rbUnassignedNo.TabIndex = 269
        Me.rbUnassignedNo.TabStop = True
        Me.rbUnassignedNo.Text = "No"
        Me.rbUnassignedNo.UseVisualStyleBackColor = True
        '
        'rbUnassignedYes
        '
        Me.rbUnassignedYes.AutoSize = True
        Me.rbUnassignedYes.Location = New System.Drawing.Point(540, 330)
        Me.rbUnassignedYes.Margin = New System.Windows.Forms.Padding(4)
        Me.rbUnassignedYes.Name = "rbUnassignedYes"
        Me.rbUnassignedYes.Size = New System.Drawing.Size(53, 21)
        Me.rbUnassignedYes.TabIndex = 268
        Me.rbUnassignedYes.TabStop = True
        Me.rbUnassignedYes.Text = "Yes"
        Me.rbUnassignedYes.UseVisualStyleBackColor = True
        '
        'lblComment
        '
        Me.lblComment.AutoSize = True
        Me.lblComment.Location = New System.Drawing.Point(303, 379)
        Me.lblComment.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(216, 17)
        Me.lblComment.TabIndex = 267
        Me.lblComment.Text = "Comments    (20 characters max)"
        '
        'TxtboxComments
        '
        Me.TxtboxComments.Location = New System.Drawing.Point(540, 374)
        Me.TxtboxComments.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxComments.MaxLength = 20
        Me.TxtboxComments.Name = "TxtboxComments"
        Me.TxtboxComments.Size = New System.Drawing.Size(188, 22)
        Me.TxtboxComments.TabIndex = 266
        '
        'lblAnimalTypeBehaviors
        '
        Me.lblAnimalTypeBehaviors.AutoSize = True
        Me.lblAnimalTypeBehaviors.BackColor = System.Drawing.Color.Transparent
        Me.lblAnimalTypeBehaviors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnimalTypeBehaviors.Location = New System.Drawing.Point(360, 87)
        Me.lblAnimalTypeBehaviors.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalTypeBehaviors.Name = "lblAnimalTypeBehaviors"
        Me.lblAnimalTypeBehaviors.Size = New System.Drawing.Size(84, 20)
        Me.lblAnimalTypeBehaviors.TabIndex = 265
        Me.lblAnimalTypeBehaviors.Text = "Behaviors"
        '
        'dgvBehaviors
        '
        Me.dgvBehaviors.AllowUserToAddRows = False
        Me.dgvBehaviors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvBehaviors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBehaviors.ColumnHeadersVisible = False
        Me.dgvBehaviors.Location = New System.Drawing.Point(345, 113)
        Me.dgvBehaviors.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvBehaviors.Name = "dgvBehaviors"
        Me.dgvBehaviors.RowHeadersWidth = 51
        Me.dgvBehaviors.Size = New System.Drawing.Size(435, 197)
        Me.dgvBehaviors.TabIndex = 264
        Me.dgvBehaviors.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(81, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(910, 40)
        Me.Label2.TabIndex = 251
        Me.Label2.Text = "Note:  Every behavior chosen will be assigned to each animal chosen.  If, by chanc" &
    "e, an animal already has this behavior " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "assigned this current update will be ignored."
        Me.Label2.UseMnemonic = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1014, 572)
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
        Me.BtnSave.Location = New System.Drawing.Point(1124, 572)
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
        Me.BtnClose.Location = New System.Drawing.Point(1234, 572)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1MultipleAnimalBehaviors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 617)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MultipleAnimalBehaviors"
        Me.Text = "Frm1MultipleAnimalBehaviors"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.dgvBehaviors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents rbUnassignedNo As RadioButton
    Friend WithEvents rbUnassignedYes As RadioButton
    Friend WithEvents lblComment As Label
    Friend WithEvents TxtboxComments As TextBox
    Friend WithEvents lblAnimalTypeBehaviors As Label
    Friend WithEvents dgvBehaviors As DataGridView
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnHelp As Button
End Class
