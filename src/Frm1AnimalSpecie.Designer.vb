<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AnimalSpecie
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AnimalSpecie))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblAnimalTypeValue = New System.Windows.Forms.Label()
        Me.lblAnimalType = New System.Windows.Forms.Label()
        Me.lblAnimalSpecie = New System.Windows.Forms.Label()
        Me.TxtboxAnimalSpecies = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.lblTitle.Location = New System.Drawing.Point(458, 11)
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 440)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblAnimalTypeValue
        '
        Me.lblAnimalTypeValue.AutoSize = True
        Me.lblAnimalTypeValue.Location = New System.Drawing.Point(330, 228)
        Me.lblAnimalTypeValue.Name = "lblAnimalTypeValue"
        Me.lblAnimalTypeValue.Size = New System.Drawing.Size(96, 17)
        Me.lblAnimalTypeValue.TabIndex = 181
        Me.lblAnimalTypeValue.Text = "lblAnimalType"
        '
        'lblAnimalType
        '
        Me.lblAnimalType.AutoSize = True
        Me.lblAnimalType.Location = New System.Drawing.Point(225, 228)
        Me.lblAnimalType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalType.Name = "lblAnimalType"
        Me.lblAnimalType.Size = New System.Drawing.Size(86, 17)
        Me.lblAnimalType.TabIndex = 180
        Me.lblAnimalType.Text = "Animal Type"
        Me.lblAnimalType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnimalSpecie
        '
        Me.lblAnimalSpecie.AutoSize = True
        Me.lblAnimalSpecie.Location = New System.Drawing.Point(197, 275)
        Me.lblAnimalSpecie.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalSpecie.Name = "lblAnimalSpecie"
        Me.lblAnimalSpecie.Size = New System.Drawing.Size(122, 17)
        Me.lblAnimalSpecie.TabIndex = 179
        Me.lblAnimalSpecie.Text = "Breed or Species*"
        Me.lblAnimalSpecie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxAnimalSpecies
        '
        Me.TxtboxAnimalSpecies.Location = New System.Drawing.Point(330, 272)
        Me.TxtboxAnimalSpecies.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAnimalSpecies.Name = "TxtboxAnimalSpecies"
        Me.TxtboxAnimalSpecies.Size = New System.Drawing.Size(388, 22)
        Me.TxtboxAnimalSpecies.TabIndex = 178
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(170, 139)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(581, 40)
        Me.Label3.TabIndex = 177
        Me.Label3.Text = "Note: Enter the SINGULAR version of the breeds or species that you rescue." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exampl" & _
    "es: Beagle not Beagles, Persian not Persians" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(510, 434)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 182
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave.Location = New System.Drawing.Point(732, 434)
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
        Me.BtnClose.Location = New System.Drawing.Point(843, 434)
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
        Me.BtnDelete.Location = New System.Drawing.Point(621, 434)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 183
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1AnimalSpecie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 483)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblAnimalTypeValue)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblAnimalType)
        Me.Controls.Add(Me.lblAnimalSpecie)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TxtboxAnimalSpecies)
        Me.Controls.Add(Me.Label3)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AnimalSpecie"
        Me.Text = "Frm1AnimalSpecie"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents lblAnimalSpecie As Label
    Friend WithEvents TxtboxAnimalSpecies As TextBox
    Friend WithEvents lblAnimalType As Label
    Friend WithEvents lblAnimalTypeValue As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
