<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1CurrentFostersQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1CurrentFostersQuery))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.TxtboxAnimalName = New System.Windows.Forms.TextBox()
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.dgvFosters = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        CType(Me.dgvFosters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblResults
        '
        Me.lblResults.AutoSize = True
        Me.lblResults.Location = New System.Drawing.Point(158, 560)
        Me.lblResults.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(35, 17)
        Me.lblResults.TabIndex = 153
        Me.lblResults.Text = "total"
        Me.lblResults.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtboxAnimalName
        '
        Me.TxtboxAnimalName.Location = New System.Drawing.Point(259, 137)
        Me.TxtboxAnimalName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxAnimalName.Name = "TxtboxAnimalName"
        Me.TxtboxAnimalName.Size = New System.Drawing.Size(84, 22)
        Me.TxtboxAnimalName.TabIndex = 151
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(158, 141)
        Me.lblAnimalName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Size = New System.Drawing.Size(91, 17)
        Me.lblAnimalName.TabIndex = 152
        Me.lblAnimalName.Text = "Animal Name"
        Me.lblAnimalName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(1142, 185)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Size = New System.Drawing.Size(119, 31)
        Me.BtnCopySelection.TabIndex = 148
        Me.BtnCopySelection.Text = "Copy Selection"
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'dgvFosters
        '
        Me.dgvFosters.AllowUserToAddRows = False
        Me.dgvFosters.AllowUserToDeleteRows = False
        Me.dgvFosters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFosters.Location = New System.Drawing.Point(149, 164)
        Me.dgvFosters.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvFosters.Name = "dgvFosters"
        Me.dgvFosters.ReadOnly = True
        Me.dgvFosters.RowHeadersWidth = 51
        Me.dgvFosters.Size = New System.Drawing.Size(985, 390)
        Me.dgvFosters.TabIndex = 145
        Me.dgvFosters.TabStop = False
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1126, 584)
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
        Me.BtnClose.Location = New System.Drawing.Point(1234, 584)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(1087, 124)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 271
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Foster Record")
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 595)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'Frm1CurrentFostersQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.TxtboxAnimalName)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnCopySelection)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.dgvFosters)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnClose)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1CurrentFostersQuery"
        Me.Text = "Frm1CurrentFostersQuery"
        CType(Me.dgvFosters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents dgvFosters As DataGridView
    Friend WithEvents TxtboxAnimalName As TextBox
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents lblResults As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents lblMessage As Label
End Class
