<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AnimalSelection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AnimalSelection))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnAnimalReport = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdRepopulate = New System.Windows.Forms.Button()
        Me.TxtboxAnimalName = New System.Windows.Forms.TextBox()
        Me.lblAnimalCount = New System.Windows.Forms.Label()
        Me.DgvAnimals = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.BtnAnimalReport, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(4, 601)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnAnimalReport
        '
        Me.BtnAnimalReport.BackgroundImage = CType(resources.GetObject("BtnAnimalReport.BackgroundImage"), System.Drawing.Image)
        Me.BtnAnimalReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAnimalReport.Location = New System.Drawing.Point(1109, 146)
        Me.BtnAnimalReport.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAnimalReport.Name = "BtnAnimalReport"
        Me.BtnAnimalReport.Size = New System.Drawing.Size(40, 37)
        Me.BtnAnimalReport.TabIndex = 134
        Me.BtnAnimalReport.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(133, 157)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 17)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Name"
        '
        'cmdRepopulate
        '
        Me.cmdRepopulate.Location = New System.Drawing.Point(635, 149)
        Me.cmdRepopulate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRepopulate.Name = "cmdRepopulate"
        Me.cmdRepopulate.Size = New System.Drawing.Size(217, 28)
        Me.cmdRepopulate.TabIndex = 121
        Me.cmdRepopulate.UseVisualStyleBackColor = True
        '
        'TxtboxAnimalName
        '
        Me.TxtboxAnimalName.Location = New System.Drawing.Point(189, 153)
        Me.TxtboxAnimalName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAnimalName.Name = "TxtboxAnimalName"
        Me.TxtboxAnimalName.Size = New System.Drawing.Size(127, 22)
        Me.TxtboxAnimalName.TabIndex = 120
        '
        'lblAnimalCount
        '
        Me.lblAnimalCount.AutoSize = True
        Me.lblAnimalCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnimalCount.Location = New System.Drawing.Point(143, 535)
        Me.lblAnimalCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalCount.Name = "lblAnimalCount"
        Me.lblAnimalCount.Size = New System.Drawing.Size(104, 20)
        Me.lblAnimalCount.TabIndex = 119
        Me.lblAnimalCount.Text = "animal count"
        '
        'DgvAnimals
        '
        Me.DgvAnimals.AllowUserToAddRows = False
        Me.DgvAnimals.AllowUserToDeleteRows = False
        Me.DgvAnimals.AllowUserToOrderColumns = True
        Me.DgvAnimals.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvAnimals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAnimals.Location = New System.Drawing.Point(137, 187)
        Me.DgvAnimals.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvAnimals.Name = "DgvAnimals"
        Me.DgvAnimals.ReadOnly = True
        Me.DgvAnimals.RowHeadersWidth = 51
        Me.DgvAnimals.Size = New System.Drawing.Size(1021, 345)
        Me.DgvAnimals.TabIndex = 118
        Me.DgvAnimals.TabStop = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1135, 590)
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
        Me.BtnClose.Location = New System.Drawing.Point(1243, 590)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1AnimalSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnAnimalReport)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.cmdRepopulate)
        Me.Controls.Add(Me.TxtboxAnimalName)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.DgvAnimals)
        Me.Controls.Add(Me.lblAnimalCount)
        Me.Controls.Add(Me.lblTitle)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AnimalSelection"
        Me.Text = "Frm1AnimalSelection"
        CType(Me.BtnAnimalReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAnimals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents lblAnimalCount As Label
    Friend WithEvents DgvAnimals As DataGridView
    Friend WithEvents cmdRepopulate As Button
    Friend WithEvents TxtboxAnimalName As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnAnimalReport As PictureBox
End Class
