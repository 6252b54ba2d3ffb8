<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AcquisitionWays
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AcquisitionWays))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.BtnDelete = New System.Windows.Forms.PictureBox()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnAddNew = New System.Windows.Forms.PictureBox()
        Me.lblAnimalTypes = New System.Windows.Forms.Label()
        Me.dgvAcquisitionWays = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnCenterContent.SuspendLayout()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAcquisitionWays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(571, 9)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.BtnDelete)
        Me.pnCenterContent.Controls.Add(Me.BtnEdit)
        Me.pnCenterContent.Controls.Add(Me.Label1)
        Me.pnCenterContent.Controls.Add(Me.BtnAddNew)
        Me.pnCenterContent.Controls.Add(Me.lblAnimalTypes)
        Me.pnCenterContent.Controls.Add(Me.dgvAcquisitionWays)
        Me.pnCenterContent.Location = New System.Drawing.Point(111, 82)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(988, 464)
        Me.pnCenterContent.TabIndex = 5
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(812, 47)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(40, 37)
        Me.BtnDelete.TabIndex = 189
        Me.BtnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDelete, "Delete")
        '
        'BtnEdit
        '
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(764, 47)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 188
        Me.BtnEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Edit Way")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(97, 60)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(393, 360)
        Me.Label1.TabIndex = 187
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BtnAddNew.BackgroundImage = CType(resources.GetObject("BtnAddNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddNew.Location = New System.Drawing.Point(716, 47)
        Me.BtnAddNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(40, 37)
        Me.BtnAddNew.TabIndex = 185
        Me.BtnAddNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnAddNew, "Add New Way")
        '
        'lblAnimalTypes
        '
        Me.lblAnimalTypes.AutoSize = True
        Me.lblAnimalTypes.Location = New System.Drawing.Point(531, 63)
        Me.lblAnimalTypes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnimalTypes.Name = "lblAnimalTypes"
        Me.lblAnimalTypes.Size = New System.Drawing.Size(115, 17)
        Me.lblAnimalTypes.TabIndex = 184
        Me.lblAnimalTypes.Text = "Your Current List"
        Me.lblAnimalTypes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvAcquisitionWays
        '
        Me.dgvAcquisitionWays.AllowUserToAddRows = False
        Me.dgvAcquisitionWays.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dgvAcquisitionWays.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAcquisitionWays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAcquisitionWays.ColumnHeadersVisible = False
        Me.dgvAcquisitionWays.Location = New System.Drawing.Point(535, 87)
        Me.dgvAcquisitionWays.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvAcquisitionWays.Name = "dgvAcquisitionWays"
        Me.dgvAcquisitionWays.ReadOnly = True
        Me.dgvAcquisitionWays.RowHeadersWidth = 51
        Me.dgvAcquisitionWays.Size = New System.Drawing.Size(317, 334)
        Me.dgvAcquisitionWays.TabIndex = 183
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1040, 585)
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
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'Frm1AcquisitionWays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AcquisitionWays"
        Me.Text = "Frm1AcquisitionWays"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAcquisitionWays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents BtnClose As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnAddNew As PictureBox
    Friend WithEvents lblAnimalTypes As Label
    Friend WithEvents dgvAcquisitionWays As DataGridView
    Friend WithEvents BtnHelp As Button
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnDelete As PictureBox
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
