Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AnimalSearch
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AnimalSearch))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblHowAcquired = New System.Windows.Forms.Label()
        Me.lblOtherRescue = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.TxtboxOtherIDNo = New System.Windows.Forms.TextBox()
        Me.TxtboxDescription = New System.Windows.Forms.TextBox()
        Me.TxtboxBreed = New System.Windows.Forms.TextBox()
        Me.TxtboxGender = New System.Windows.Forms.TextBox()
        Me.TxtboxAnimalName = New System.Windows.Forms.TextBox()
        Me.DgvAnimals = New System.Windows.Forms.DataGridView()
        Me.TxtboxAnimal = New System.Windows.Forms.TextBox()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAnimals, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 614)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1137, 603)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 23
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1243, 603)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1083, 111)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 210
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Animal")
        '
        'BtnHistory
        '
        Me.BtnHistory.Location = New System.Drawing.Point(1151, 141)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(75, 30)
        Me.BtnHistory.Text = "History"
        Me.ToolTip1.SetToolTip(Me.BtnHistory, "Milestones of the animal")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label3.Location = New System.Drawing.Point(828, 104)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 177
        Me.Label3.Text = "Notes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHowAcquired
        '
        Me.lblHowAcquired.AutoSize = True
        Me.lblHowAcquired.Location = New System.Drawing.Point(540, 104)
        Me.lblHowAcquired.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHowAcquired.Name = "lblHowAcquired"
        Me.lblHowAcquired.Size = New System.Drawing.Size(100, 17)
        Me.lblHowAcquired.TabIndex = 175
        Me.lblHowAcquired.Text = "Breed/Species"
        Me.lblHowAcquired.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOtherRescue
        '
        Me.lblOtherRescue.AutoSize = True
        Me.lblOtherRescue.Location = New System.Drawing.Point(729, 104)
        Me.lblOtherRescue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOtherRescue.Name = "lblOtherRescue"
        Me.lblOtherRescue.Size = New System.Drawing.Size(56, 17)
        Me.lblOtherRescue.TabIndex = 174
        Me.lblOtherRescue.Text = "Gender"
        Me.lblOtherRescue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(250, 104)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 173
        Me.Label2.Text = "Other ID No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(352, 104)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 17)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(473, 104)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(40, 17)
        Me.lblAnimalName.TabIndex = 171
        Me.lblAnimalName.Text = "Type"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(162, 557)
        Me.lblCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(88, 17)
        Me.lblCount.TabIndex = 22
        Me.lblCount.Text = "animal count"
        '
        'TxtboxOtherIDNo
        '
        Me.TxtboxOtherIDNo.Location = New System.Drawing.Point(250, 124)
        Me.TxtboxOtherIDNo.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxOtherIDNo.Name = "TxtboxOtherIDNo"
        Me.TxtboxOtherIDNo.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxOtherIDNo.TabIndex = 150
        '
        'TxtboxDescription
        '
        Me.TxtboxDescription.Location = New System.Drawing.Point(817, 124)
        Me.TxtboxDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxDescription.Name = "TxtboxDescription"
        Me.TxtboxDescription.Size = New System.Drawing.Size(113, 22)
        Me.TxtboxDescription.TabIndex = 148
        '
        'TxtboxBreed
        '
        Me.TxtboxBreed.Location = New System.Drawing.Point(544, 124)
        Me.TxtboxBreed.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxBreed.Name = "TxtboxBreed"
        Me.TxtboxBreed.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxBreed.TabIndex = 146
        '
        'TxtboxGender
        '
        Me.TxtboxGender.Location = New System.Drawing.Point(733, 124)
        Me.TxtboxGender.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxGender.Name = "TxtboxGender"
        Me.TxtboxGender.Size = New System.Drawing.Size(57, 22)
        Me.TxtboxGender.TabIndex = 147
        '
        'TxtboxAnimalName
        '
        Me.TxtboxAnimalName.Location = New System.Drawing.Point(342, 124)
        Me.TxtboxAnimalName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAnimalName.Name = "TxtboxAnimalName"
        Me.TxtboxAnimalName.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxAnimalName.TabIndex = 144
        '
        'DgvAnimals
        '
        Me.DgvAnimals.AllowUserToAddRows = False
        Me.DgvAnimals.AllowUserToDeleteRows = False
        Me.DgvAnimals.AllowUserToOrderColumns = True
        Me.DgvAnimals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAnimals.Location = New System.Drawing.Point(140, 152)
        Me.DgvAnimals.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvAnimals.Name = "DgvAnimals"
        Me.DgvAnimals.ReadOnly = True
        Me.DgvAnimals.RowHeadersWidth = 51
        Me.DgvAnimals.Size = New System.Drawing.Size(985, 391)
        Me.DgvAnimals.TabIndex = 149
        Me.DgvAnimals.TabStop = False
        '
        'TxtboxAnimal
        '
        Me.TxtboxAnimal.Location = New System.Drawing.Point(477, 124)
        Me.TxtboxAnimal.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAnimal.Name = "TxtboxAnimal"
        Me.TxtboxAnimal.Size = New System.Drawing.Size(48, 22)
        Me.TxtboxAnimal.TabIndex = 145
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1151, 181)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnCopySelection.Size = New System.Drawing.Size(131, 31)
        Me.BtnCopySelection.TabIndex = 213
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'Frm1AnimalSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 646)
        Me.Controls.Add(Me.BtnCopySelection)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnHistory)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblHowAcquired)
        Me.Controls.Add(Me.lblOtherRescue)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.DgvAnimals)
        Me.Controls.Add(Me.TxtboxAnimal)
        Me.Controls.Add(Me.TxtboxOtherIDNo)
        Me.Controls.Add(Me.TxtboxAnimalName)
        Me.Controls.Add(Me.TxtboxDescription)
        Me.Controls.Add(Me.TxtboxGender)
        Me.Controls.Add(Me.TxtboxBreed)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AnimalSearch"
        Me.Text = "Frm1AnimalSearch"
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAnimals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label3 As Label
    Friend WithEvents lblHowAcquired As Label
    Public WithEvents lblOtherRescue As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents lblCount As Label
    Friend WithEvents TxtboxOtherIDNo As TextBox
    Friend WithEvents TxtboxDescription As TextBox
    Friend WithEvents TxtboxBreed As TextBox
    Friend WithEvents TxtboxGender As TextBox
    Friend WithEvents TxtboxAnimalName As TextBox
    Friend WithEvents DgvAnimals As DataGridView
    Friend WithEvents TxtboxAnimal As TextBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnHistory As Button
    Friend WithEvents BtnCopySelection As Button
End Class
