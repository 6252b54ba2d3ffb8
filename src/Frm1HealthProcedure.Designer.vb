<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1HealthProcedure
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1HealthProcedure))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblAnimalTypeValue = New System.Windows.Forms.Label()
        Me.lblAnimalType = New System.Windows.Forms.Label()
        Me.lblHealthProcedure = New System.Windows.Forms.Label()
        Me.TxtboxAnimalHealthProcedure = New System.Windows.Forms.TextBox()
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
        Me.lblTitle.Location = New System.Drawing.Point(480, 11)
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
        Me.lblMessage.Location = New System.Drawing.Point(2, 462)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblAnimalTypeValue
        '
        Me.lblAnimalTypeValue.AutoSize = True
        Me.lblAnimalTypeValue.Location = New System.Drawing.Point(420, 151)
        Me.lblAnimalTypeValue.Name = "lblAnimalTypeValue"
        Me.lblAnimalTypeValue.Size = New System.Drawing.Size(96, 17)
        Me.lblAnimalTypeValue.TabIndex = 190
        Me.lblAnimalTypeValue.Text = "lblAnimalType"
        '
        'lblAnimalType
        '
        Me.lblAnimalType.AutoSize = True
        Me.lblAnimalType.Location = New System.Drawing.Point(308, 152)
        Me.lblAnimalType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalType.Name = "lblAnimalType"
        Me.lblAnimalType.Size = New System.Drawing.Size(86, 17)
        Me.lblAnimalType.TabIndex = 189
        Me.lblAnimalType.Text = "Animal Type"
        Me.lblAnimalType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHealthProcedure
        '
        Me.lblHealthProcedure.AutoSize = True
        Me.lblHealthProcedure.Location = New System.Drawing.Point(224, 198)
        Me.lblHealthProcedure.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHealthProcedure.Name = "lblHealthProcedure"
        Me.lblHealthProcedure.Size = New System.Drawing.Size(170, 17)
        Me.lblHealthProcedure.TabIndex = 188
        Me.lblHealthProcedure.Text = "Animal Health Procedure*"
        Me.lblHealthProcedure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxAnimalHealthProcedure
        '
        Me.TxtboxAnimalHealthProcedure.Location = New System.Drawing.Point(420, 195)
        Me.TxtboxAnimalHealthProcedure.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAnimalHealthProcedure.Name = "TxtboxAnimalHealthProcedure"
        Me.TxtboxAnimalHealthProcedure.Size = New System.Drawing.Size(388, 22)
        Me.TxtboxAnimalHealthProcedure.TabIndex = 187
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(563, 449)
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
        Me.BtnSave.Location = New System.Drawing.Point(782, 449)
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
        Me.BtnClose.Location = New System.Drawing.Point(893, 449)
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
        Me.BtnDelete.Location = New System.Drawing.Point(674, 449)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 191
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1HealthProcedure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 493)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.lblAnimalTypeValue)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblAnimalType)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblHealthProcedure)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.TxtboxAnimalHealthProcedure)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1HealthProcedure"
        Me.Text = "Frm1HealthProcedure"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents lblAnimalTypeValue As Label
    Friend WithEvents lblAnimalType As Label
    Friend WithEvents lblHealthProcedure As Label
    Friend WithEvents TxtboxAnimalHealthProcedure As TextBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
