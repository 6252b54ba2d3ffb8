<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1ClinicsVet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1ClinicsVet))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblClinicNameValue = New System.Windows.Forms.Label()
        Me.lblClinicName = New System.Windows.Forms.Label()
        Me.lblVatType = New System.Windows.Forms.Label()
        Me.TxtboxVetType = New System.Windows.Forms.TextBox()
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
        Me.lblTitle.Location = New System.Drawing.Point(513, 11)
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
        Me.lblMessage.Location = New System.Drawing.Point(16, 516)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'lblClinicNameValue
        '
        Me.lblClinicNameValue.AutoSize = True
        Me.lblClinicNameValue.Location = New System.Drawing.Point(468, 180)
        Me.lblClinicNameValue.Name = "lblClinicNameValue"
        Me.lblClinicNameValue.Size = New System.Drawing.Size(92, 17)
        Me.lblClinicNameValue.TabIndex = 198
        Me.lblClinicNameValue.Text = "lblClinicName"
        '
        'lblClinicName
        '
        Me.lblClinicName.AutoSize = True
        Me.lblClinicName.Location = New System.Drawing.Point(345, 181)
        Me.lblClinicName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClinicName.Name = "lblClinicName"
        Me.lblClinicName.Size = New System.Drawing.Size(96, 17)
        Me.lblClinicName.TabIndex = 197
        Me.lblClinicName.Text = "Clinic/Hospital"
        Me.lblClinicName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVatType
        '
        Me.lblVatType.AutoSize = True
        Me.lblVatType.Location = New System.Drawing.Point(353, 228)
        Me.lblVatType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVatType.Name = "lblVatType"
        Me.lblVatType.Size = New System.Drawing.Size(90, 17)
        Me.lblVatType.TabIndex = 196
        Me.lblVatType.Text = "Veterinarian*"
        Me.lblVatType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxVetType
        '
        Me.TxtboxVetType.Location = New System.Drawing.Point(468, 224)
        Me.TxtboxVetType.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxVetType.Name = "TxtboxVetType"
        Me.TxtboxVetType.Size = New System.Drawing.Size(388, 22)
        Me.TxtboxVetType.TabIndex = 195
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(630, 510)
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
        Me.BtnSave.Location = New System.Drawing.Point(850, 510)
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
        Me.BtnClose.Location = New System.Drawing.Point(960, 510)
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
        Me.BtnDelete.Location = New System.Drawing.Point(740, 510)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnDelete.Size = New System.Drawing.Size(100, 38)
        Me.BtnDelete.TabIndex = 199
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'Frm1ClinicsVet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1070, 554)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblClinicNameValue)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblClinicName)
        Me.Controls.Add(Me.lblVatType)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TxtboxVetType)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1ClinicsVet"
        Me.Text = "Frm1ClinicsVet"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents lblClinicNameValue As Label
    Friend WithEvents lblClinicName As Label
    Friend WithEvents lblVatType As Label
    Friend WithEvents TxtboxVetType As TextBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As Button
End Class
