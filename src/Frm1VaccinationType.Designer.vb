<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1VaccinationType
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1VaccinationType))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblAnimalTypeValue = New System.Windows.Forms.Label()
        Me.lblAnimalType = New System.Windows.Forms.Label()
        Me.lblVaccinationType = New System.Windows.Forms.Label()
        Me.TxtboxVaccinationType = New System.Windows.Forms.TextBox()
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
        Me.lblTitle.Location = New System.Drawing.Point(501, 11)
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
        Me.lblMessage.Location = New System.Drawing.Point(9, 467)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblAnimalTypeValue
        '
        Me.lblAnimalTypeValue.AutoSize = True
        Me.lblAnimalTypeValue.Location = New System.Drawing.Point(460, 148)
        Me.lblAnimalTypeValue.Name = "lblAnimalTypeValue"
        Me.lblAnimalTypeValue.Size = New System.Drawing.Size(96, 17)
        Me.lblAnimalTypeValue.TabIndex = 194
        Me.lblAnimalTypeValue.Text = "lblAnimalType"
        '
        'lblAnimalType
        '
        Me.lblAnimalType.AutoSize = True
        Me.lblAnimalType.Location = New System.Drawing.Point(345, 149)
        Me.lblAnimalType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalType.Name = "lblAnimalType"
        Me.lblAnimalType.Size = New System.Drawing.Size(86, 17)
        Me.lblAnimalType.TabIndex = 193
        Me.lblAnimalType.Text = "Animal Type"
        Me.lblAnimalType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVaccinationType
        '
        Me.lblVaccinationType.AutoSize = True
        Me.lblVaccinationType.Location = New System.Drawing.Point(311, 195)
        Me.lblVaccinationType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVaccinationType.Name = "lblVaccinationType"
        Me.lblVaccinationType.Size = New System.Drawing.Size(122, 17)
        Me.lblVaccinationType.TabIndex = 192
        Me.lblVaccinationType.Text = "Vaccination Type*"
        Me.lblVaccinationType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxVaccinationType
        '
        Me.TxtboxVaccinationType.Location = New System.Drawing.Point(460, 192)
        Me.TxtboxVaccinationType.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxVaccinationType.Name = "TxtboxVaccinationType"
        Me.TxtboxVaccinationType.Size = New System.Drawing.Size(388, 22)
        Me.TxtboxVaccinationType.TabIndex = 191
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(604, 456)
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
        Me.BtnSave.Location = New System.Drawing.Point(822, 456)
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
        Me.BtnClose.Location = New System.Drawing.Point(931, 456)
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
        Me.BtnDelete.Location = New System.Drawing.Point(713, 456)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 195
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1VaccinationType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1046, 499)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.lblAnimalTypeValue)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblAnimalType)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblVaccinationType)
        Me.Controls.Add(Me.TxtboxVaccinationType)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1VaccinationType"
        Me.Text = "Frm1VaccinationType"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents lblAnimalTypeValue As Label
    Friend WithEvents lblAnimalType As Label
    Friend WithEvents lblVaccinationType As Label
    Friend WithEvents TxtboxVaccinationType As TextBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
