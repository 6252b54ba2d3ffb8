<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1EditIntake
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lblHowAcquired = New System.Windows.Forms.Label()
        Me.TxtboxHowAcquired = New System.Windows.Forms.TextBox()
        Me.lblOtherRescue = New System.Windows.Forms.Label()
        Me.CmbboxOtherRescue = New System.Windows.Forms.ComboBox()
        Me.lblOtherRescueIDNo = New System.Windows.Forms.Label()
        Me.TxtboxOtherRescueIDNo = New System.Windows.Forms.TextBox()
        Me.lblFee = New System.Windows.Forms.Label()
        Me.TxtboxFee = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.TxtboxAmount = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(20, 10)
        Me.lblTitle.Name = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(20, 45)
        Me.lblMessage.Name = "lblMessage"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Location = New System.Drawing.Point(20, 75)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(780, 10)
        Me.picboxPhoto.Size = New System.Drawing.Size(100, 100)
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.Name = "picboxPhoto"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(20, 150)
        Me.lblDate.Text = "Date of Intake*"
        Me.lblDate.Name = "lblDate"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(150, 147)
        Me.dtpDate.Size = New System.Drawing.Size(150, 22)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Name = "dtpDate"
        '
        'lblHowAcquired
        '
        Me.lblHowAcquired.AutoSize = True
        Me.lblHowAcquired.Location = New System.Drawing.Point(20, 185)
        Me.lblHowAcquired.Text = "How Acquired"
        Me.lblHowAcquired.Name = "lblHowAcquired"
        '
        'TxtboxHowAcquired
        '
        Me.TxtboxHowAcquired.Location = New System.Drawing.Point(150, 182)
        Me.TxtboxHowAcquired.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxHowAcquired.Name = "TxtboxHowAcquired"
        '
        'lblOtherRescue
        '
        Me.lblOtherRescue.AutoSize = True
        Me.lblOtherRescue.Location = New System.Drawing.Point(20, 220)
        Me.lblOtherRescue.Text = "Other Rescue"
        Me.lblOtherRescue.Name = "lblOtherRescue"
        '
        'CmbboxOtherRescue
        '
        Me.CmbboxOtherRescue.Location = New System.Drawing.Point(150, 217)
        Me.CmbboxOtherRescue.Size = New System.Drawing.Size(200, 22)
        Me.CmbboxOtherRescue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxOtherRescue.Name = "CmbboxOtherRescue"
        '
        'lblOtherRescueIDNo
        '
        Me.lblOtherRescueIDNo.AutoSize = True
        Me.lblOtherRescueIDNo.Location = New System.Drawing.Point(370, 220)
        Me.lblOtherRescueIDNo.Text = "Other Rescue ID No"
        Me.lblOtherRescueIDNo.Name = "lblOtherRescueIDNo"
        '
        'TxtboxOtherRescueIDNo
        '
        Me.TxtboxOtherRescueIDNo.Location = New System.Drawing.Point(500, 217)
        Me.TxtboxOtherRescueIDNo.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxOtherRescueIDNo.Name = "TxtboxOtherRescueIDNo"
        '
        'lblFee
        '
        Me.lblFee.AutoSize = True
        Me.lblFee.Location = New System.Drawing.Point(20, 255)
        Me.lblFee.Text = "Fee Paid"
        Me.lblFee.Name = "lblFee"
        '
        'TxtboxFee
        '
        Me.TxtboxFee.Location = New System.Drawing.Point(150, 252)
        Me.TxtboxFee.Size = New System.Drawing.Size(100, 22)
        Me.TxtboxFee.Name = "TxtboxFee"
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(270, 255)
        Me.lblAmount.Text = "Amount Rec'd"
        Me.lblAmount.Name = "lblAmount"
        '
        'TxtboxAmount
        '
        Me.TxtboxAmount.Location = New System.Drawing.Point(370, 252)
        Me.TxtboxAmount.Size = New System.Drawing.Size(100, 22)
        Me.TxtboxAmount.Name = "TxtboxAmount"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(20, 290)
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.Name = "lblNotes"
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(150, 287)
        Me.TxtboxNotes.Size = New System.Drawing.Size(730, 100)
        Me.TxtboxNotes.Multiline = True
        Me.TxtboxNotes.Name = "TxtboxNotes"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(690, 460)
        Me.BtnSave.Size = New System.Drawing.Size(90, 30)
        Me.BtnSave.Text = "Save"
        Me.BtnSave.Name = "BtnSave"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(790, 460)
        Me.BtnClose.Size = New System.Drawing.Size(90, 30)
        Me.BtnClose.Text = "Close"
        Me.BtnClose.Name = "BtnClose"
        '
        'Frm1EditIntake
        '
        Me.ClientSize = New System.Drawing.Size(900, 520)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblHowAcquired)
        Me.Controls.Add(Me.TxtboxHowAcquired)
        Me.Controls.Add(Me.lblOtherRescue)
        Me.Controls.Add(Me.CmbboxOtherRescue)
        Me.Controls.Add(Me.lblOtherRescueIDNo)
        Me.Controls.Add(Me.TxtboxOtherRescueIDNo)
        Me.Controls.Add(Me.lblFee)
        Me.Controls.Add(Me.TxtboxFee)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.TxtboxAmount)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1EditIntake"
        Me.Text = "Frm1EditIntake"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblObjectIdentification As System.Windows.Forms.Label
    Friend WithEvents picboxPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblHowAcquired As System.Windows.Forms.Label
    Friend WithEvents TxtboxHowAcquired As System.Windows.Forms.TextBox
    Friend WithEvents lblOtherRescue As System.Windows.Forms.Label
    Friend WithEvents CmbboxOtherRescue As System.Windows.Forms.ComboBox
    Friend WithEvents lblOtherRescueIDNo As System.Windows.Forms.Label
    Friend WithEvents TxtboxOtherRescueIDNo As System.Windows.Forms.TextBox
    Friend WithEvents lblFee As System.Windows.Forms.Label
    Friend WithEvents TxtboxFee As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents TxtboxAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents TxtboxNotes As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
