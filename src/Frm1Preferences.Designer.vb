<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Preferences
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
        Me.lblMainPagesColor = New System.Windows.Forms.Label()
        Me.CmbboxMainPagesColor = New System.Windows.Forms.ComboBox()
        Me.lblMainPagesSample = New System.Windows.Forms.Label()
        Me.lblSubPagesColor = New System.Windows.Forms.Label()
        Me.CmbboxSubPagesColor = New System.Windows.Forms.ComboBox()
        Me.lblSubPagesSample = New System.Windows.Forms.Label()
        Me.lblFlaggedItemsColor = New System.Windows.Forms.Label()
        Me.CmbboxFlaggedItemsColor = New System.Windows.Forms.ComboBox()
        Me.lblFlaggedItemsSample = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(560, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMainPagesColor
        '
        Me.lblMainPagesColor.AutoSize = True
        Me.lblMainPagesColor.Location = New System.Drawing.Point(300, 120)
        Me.lblMainPagesColor.Name = "lblMainPagesColor"
        Me.lblMainPagesColor.Text = "Main pages colour"
        '
        'CmbboxMainPagesColor
        '
        Me.CmbboxMainPagesColor.Location = New System.Drawing.Point(480, 117)
        Me.CmbboxMainPagesColor.Name = "CmbboxMainPagesColor"
        Me.CmbboxMainPagesColor.Size = New System.Drawing.Size(250, 24)
        Me.CmbboxMainPagesColor.TabIndex = 2
        Me.CmbboxMainPagesColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblMainPagesSample
        '
        Me.lblMainPagesSample.AutoSize = True
        Me.lblMainPagesSample.Location = New System.Drawing.Point(750, 117)
        Me.lblMainPagesSample.Name = "lblMainPagesSample"
        Me.lblMainPagesSample.Text = "      Sample      "
        '
        'lblSubPagesColor
        '
        Me.lblSubPagesColor.AutoSize = True
        Me.lblSubPagesColor.Location = New System.Drawing.Point(300, 170)
        Me.lblSubPagesColor.Name = "lblSubPagesColor"
        Me.lblSubPagesColor.Text = "Sub pages colour"
        '
        'CmbboxSubPagesColor
        '
        Me.CmbboxSubPagesColor.Location = New System.Drawing.Point(480, 167)
        Me.CmbboxSubPagesColor.Name = "CmbboxSubPagesColor"
        Me.CmbboxSubPagesColor.Size = New System.Drawing.Size(250, 24)
        Me.CmbboxSubPagesColor.TabIndex = 5
        Me.CmbboxSubPagesColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblSubPagesSample
        '
        Me.lblSubPagesSample.AutoSize = True
        Me.lblSubPagesSample.Location = New System.Drawing.Point(750, 167)
        Me.lblSubPagesSample.Name = "lblSubPagesSample"
        Me.lblSubPagesSample.Text = "      Sample      "
        '
        'lblFlaggedItemsColor
        '
        Me.lblFlaggedItemsColor.AutoSize = True
        Me.lblFlaggedItemsColor.Location = New System.Drawing.Point(300, 220)
        Me.lblFlaggedItemsColor.Name = "lblFlaggedItemsColor"
        Me.lblFlaggedItemsColor.Text = "Flagged items colour"
        '
        'CmbboxFlaggedItemsColor
        '
        Me.CmbboxFlaggedItemsColor.Location = New System.Drawing.Point(480, 217)
        Me.CmbboxFlaggedItemsColor.Name = "CmbboxFlaggedItemsColor"
        Me.CmbboxFlaggedItemsColor.Size = New System.Drawing.Size(250, 24)
        Me.CmbboxFlaggedItemsColor.TabIndex = 8
        Me.CmbboxFlaggedItemsColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblFlaggedItemsSample
        '
        Me.lblFlaggedItemsSample.AutoSize = True
        Me.lblFlaggedItemsSample.Location = New System.Drawing.Point(750, 217)
        Me.lblFlaggedItemsSample.Name = "lblFlaggedItemsSample"
        Me.lblFlaggedItemsSample.Text = "      Sample      "
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(1040, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 10
        Me.BtnSave.Text = "Save"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 11
        Me.BtnClose.Text = "Close"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Text = "lblMessage"
        '
        'Frm1Preferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMainPagesColor)
        Me.Controls.Add(Me.CmbboxMainPagesColor)
        Me.Controls.Add(Me.lblMainPagesSample)
        Me.Controls.Add(Me.lblSubPagesColor)
        Me.Controls.Add(Me.CmbboxSubPagesColor)
        Me.Controls.Add(Me.lblSubPagesSample)
        Me.Controls.Add(Me.lblFlaggedItemsColor)
        Me.Controls.Add(Me.CmbboxFlaggedItemsColor)
        Me.Controls.Add(Me.lblFlaggedItemsSample)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblMessage)
        Me.Name = "Frm1Preferences"
        Me.Text = "Frm1Preferences"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMainPagesColor As Label
    Friend WithEvents CmbboxMainPagesColor As ComboBox
    Friend WithEvents lblMainPagesSample As Label
    Friend WithEvents lblSubPagesColor As Label
    Friend WithEvents CmbboxSubPagesColor As ComboBox
    Friend WithEvents lblSubPagesSample As Label
    Friend WithEvents lblFlaggedItemsColor As Label
    Friend WithEvents CmbboxFlaggedItemsColor As ComboBox
    Friend WithEvents lblFlaggedItemsSample As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents lblMessage As Label
End Class
