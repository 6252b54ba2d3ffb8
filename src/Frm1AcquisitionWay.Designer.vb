<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AcquisitionWay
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Frm1AcquisitionWay))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAcquisitionWay = New System.Windows.Forms.Label()
        Me.TxtboxAcquisitionWay = New System.Windows.Forms.TextBox()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(597, 11)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 547)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(191, 195)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(856, 260)
        Me.Label1.TabIndex = 188
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'lblAcquisitionWay
        '
        Me.lblAcquisitionWay.AutoSize = True
        Me.lblAcquisitionWay.Location = New System.Drawing.Point(325, 121)
        Me.lblAcquisitionWay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAcquisitionWay.Name = "lblAcquisitionWay"
        Me.lblAcquisitionWay.Size = New System.Drawing.Size(113, 17)
        Me.lblAcquisitionWay.TabIndex = 146
        Me.lblAcquisitionWay.Text = "Acquisition Way*"
        Me.lblAcquisitionWay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxAcquisitionWay
        '
        Me.TxtboxAcquisitionWay.Location = New System.Drawing.Point(457, 117)
        Me.TxtboxAcquisitionWay.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAcquisitionWay.Name = "TxtboxAcquisitionWay"
        Me.TxtboxAcquisitionWay.Size = New System.Drawing.Size(388, 22)
        Me.TxtboxAcquisitionWay.TabIndex = 145
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(804, 536)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 145
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.Location = New System.Drawing.Point(1022, 536)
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
        Me.BtnClose.Location = New System.Drawing.Point(1131, 536)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(913, 536)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 189
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1AcquisitionWay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1239, 580)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAcquisitionWay)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.TxtboxAcquisitionWay)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AcquisitionWay"
        Me.Text = "Frm1AcquisitionWay"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents lblAcquisitionWay As Label
    Friend WithEvents TxtboxAcquisitionWay As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
