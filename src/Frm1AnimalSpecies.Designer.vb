<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AnimalSpecies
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AnimalSpecies))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.BtnDelete = New System.Windows.Forms.PictureBox()
        Me.BtnAddNew = New System.Windows.Forms.PictureBox()
        Me.dgvSpecies = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstboxAnimals = New System.Windows.Forms.ListBox()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSpecies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(560, 11)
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
        Me.lblMessage.Location = New System.Drawing.Point(9, 541)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(759, 131)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 189
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Specie")
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(807, 131)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(40, 37)
        Me.BtnDelete.TabIndex = 188
        Me.BtnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDelete, "Delete")
        '
        'BtnAddNew
        '
        Me.BtnAddNew.BackgroundImage = CType(resources.GetObject("BtnAddNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddNew.Location = New System.Drawing.Point(711, 131)
        Me.BtnAddNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(40, 37)
        Me.BtnAddNew.TabIndex = 187
        Me.BtnAddNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnAddNew, "Add New Specie")
        '
        'dgvSpecies
        '
        Me.dgvSpecies.AllowUserToAddRows = False
        Me.dgvSpecies.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvSpecies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpecies.ColumnHeadersVisible = False
        Me.dgvSpecies.Location = New System.Drawing.Point(444, 169)
        Me.dgvSpecies.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvSpecies.Name = "dgvSpecies"
        Me.dgvSpecies.ReadOnly = True
        Me.dgvSpecies.RowHeadersWidth = 51
        Me.dgvSpecies.Size = New System.Drawing.Size(401, 255)
        Me.dgvSpecies.TabIndex = 185
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(450, 147)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 17)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "Your Current List"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(220, 147)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 17)
        Me.Label1.TabIndex = 183
        Me.Label1.Text = "Animal Types"
        '
        'lstboxAnimals
        '
        Me.lstboxAnimals.FormattingEnabled = True
        Me.lstboxAnimals.ItemHeight = 16
        Me.lstboxAnimals.Location = New System.Drawing.Point(224, 169)
        Me.lstboxAnimals.Margin = New System.Windows.Forms.Padding(4)
        Me.lstboxAnimals.Name = "lstboxAnimals"
        Me.lstboxAnimals.Size = New System.Drawing.Size(159, 244)
        Me.lstboxAnimals.TabIndex = 182
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(888, 530)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 188
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(996, 530)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1AnimalSpecies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1109, 575)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.dgvSpecies)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lstboxAnimals)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AnimalSpecies"
        Me.Text = "Frm1AnimalSpecies"
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSpecies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnAddNew As PictureBox
    Friend WithEvents dgvSpecies As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lstboxAnimals As ListBox
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnDelete As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
