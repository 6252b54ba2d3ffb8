<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AutoComplete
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AutoComplete))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.TxtboxZip = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.TxtboxState = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.TxtboxCity = New System.Windows.Forms.TextBox()
        Me.lblCityAbbreviation = New System.Windows.Forms.Label()
        Me.TxtboxCityAbbrev = New System.Windows.Forms.TextBox()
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
        Me.lblTitle.Location = New System.Drawing.Point(466, 9)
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 526)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Location = New System.Drawing.Point(468, 343)
        Me.lblZip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(28, 17)
        Me.lblZip.TabIndex = 7
        Me.lblZip.Text = "Zip"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtboxZip
        '
        Me.TxtboxZip.Location = New System.Drawing.Point(506, 336)
        Me.TxtboxZip.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxZip.MaxLength = 12
        Me.TxtboxZip.Name = "TxtboxZip"
        Me.TxtboxZip.Size = New System.Drawing.Size(132, 22)
        Me.TxtboxZip.TabIndex = 6
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblState.Location = New System.Drawing.Point(455, 285)
        Me.lblState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(46, 17)
        Me.lblState.TabIndex = 5
        Me.lblState.Text = "State*"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtboxState
        '
        Me.TxtboxState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtboxState.Location = New System.Drawing.Point(506, 282)
        Me.TxtboxState.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxState.MaxLength = 3
        Me.TxtboxState.Name = "TxtboxState"
        Me.TxtboxState.Size = New System.Drawing.Size(53, 22)
        Me.TxtboxState.TabIndex = 4
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCity.Location = New System.Drawing.Point(466, 228)
        Me.lblCity.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(36, 17)
        Me.lblCity.TabIndex = 3
        Me.lblCity.Text = "City*"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtboxCity
        '
        Me.TxtboxCity.Location = New System.Drawing.Point(506, 223)
        Me.TxtboxCity.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxCity.MaxLength = 50
        Me.TxtboxCity.Name = "TxtboxCity"
        Me.TxtboxCity.Size = New System.Drawing.Size(132, 22)
        Me.TxtboxCity.TabIndex = 2
        '
        'lblCityAbbreviation
        '
        Me.lblCityAbbreviation.AutoSize = True
        Me.lblCityAbbreviation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCityAbbreviation.Location = New System.Drawing.Point(383, 170)
        Me.lblCityAbbreviation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCityAbbreviation.Name = "lblCityAbbreviation"
        Me.lblCityAbbreviation.Size = New System.Drawing.Size(119, 17)
        Me.lblCityAbbreviation.TabIndex = 1
        Me.lblCityAbbreviation.Text = "City Abbreviation*"
        Me.lblCityAbbreviation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtboxCityAbbrev
        '
        Me.TxtboxCityAbbrev.AcceptsTab = True
        Me.TxtboxCityAbbrev.Location = New System.Drawing.Point(506, 166)
        Me.TxtboxCityAbbrev.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxCityAbbrev.MaxLength = 10
        Me.TxtboxCityAbbrev.Name = "TxtboxCityAbbrev"
        Me.TxtboxCityAbbrev.Size = New System.Drawing.Size(77, 22)
        Me.TxtboxCityAbbrev.TabIndex = 0
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(614, 515)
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
        Me.BtnSave.Location = New System.Drawing.Point(830, 514)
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
        Me.BtnClose.Location = New System.Drawing.Point(942, 514)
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
        Me.BtnDelete.Location = New System.Drawing.Point(722, 515)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 57
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1AutoComplete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1054, 557)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtboxZip)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.TxtboxState)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.TxtboxCity)
        Me.Controls.Add(Me.lblCityAbbreviation)
        Me.Controls.Add(Me.TxtboxCityAbbrev)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AutoComplete"
        Me.Text = "Frm1AutoComplete"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents lblZip As Label
    Friend WithEvents TxtboxZip As TextBox
    Friend WithEvents lblState As Label
    Friend WithEvents TxtboxState As TextBox
    Friend WithEvents lblCity As Label
    Friend WithEvents TxtboxCity As TextBox
    Friend WithEvents lblCityAbbreviation As Label
    Friend WithEvents TxtboxCityAbbrev As TextBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
