<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1MailLists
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1MailLists))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnCenterContent = New System.Windows.Forms.Panel()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.PictureBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnCopySelection = New System.Windows.Forms.Button()
        Me.BtnExportToExcel = New System.Windows.Forms.Button()
        Me.BtnRemoveMailList = New System.Windows.Forms.Button()
        Me.BtnMailList = New System.Windows.Forms.Button()
        Me.TxtboxLastName = New System.Windows.Forms.TextBox()
        Me.DgvPeople = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.pnCenterContent.SuspendLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'pnCenterContent
        '
        Me.pnCenterContent.BackColor = System.Drawing.Color.Transparent
        Me.pnCenterContent.Controls.Add(Me.BtnHistory)
        Me.pnCenterContent.Controls.Add(Me.BtnEdit)
        Me.pnCenterContent.Controls.Add(Me.lblCount)
        Me.pnCenterContent.Controls.Add(Me.Label1)
        Me.pnCenterContent.Controls.Add(Me.BtnCopySelection)
        Me.pnCenterContent.Controls.Add(Me.BtnExportToExcel)
        Me.pnCenterContent.Controls.Add(Me.BtnRemoveMailList)
        Me.pnCenterContent.Controls.Add(Me.BtnMailList)
        Me.pnCenterContent.Controls.Add(Me.TxtboxLastName)
        Me.pnCenterContent.Controls.Add(Me.DgvPeople)
        Me.pnCenterContent.Location = New System.Drawing.Point(95, 102)
        Me.pnCenterContent.Margin = New System.Windows.Forms.Padding(4)
        Me.pnCenterContent.Name = "pnCenterContent"
        Me.pnCenterContent.Size = New System.Drawing.Size(1146, 464)
        Me.pnCenterContent.TabIndex = 5
        '
        'BtnHistory
        '
        Me.BtnHistory.Location = New System.Drawing.Point(974, 119)
        Me.BtnHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.BtnHistory.Size = New System.Drawing.Size(164, 31)
        Me.BtnHistory.TabIndex = 273
        Me.BtnHistory.Text = "PCO History*"
        Me.BtnHistory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.InitialImage = Nothing
        Me.BtnEdit.Location = New System.Drawing.Point(910, 39)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(40, 37)
        Me.BtnEdit.TabIndex = 272
        Me.BtnEdit.TabStop = False
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(36, 418)
        Me.lblCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(50, 20)
        Me.lblCount.TabIndex = 181
        Me.lblCount.Text = "count"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 58)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 17)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "Last Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnCopySelection
        '
        Me.BtnCopySelection.Location = New System.Drawing.Point(974, 252)
        Me.BtnCopySelection.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCopySelection.Name = "BtnCopySelection"
        Me.BtnCopySelection.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.BtnCopySelection.Size = New System.Drawing.Size(164, 31)
        Me.BtnCopySelection.TabIndex = 174
        Me.BtnCopySelection.Text = "Copy Selection**"
        Me.BtnCopySelection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopySelection.UseVisualStyleBackColor = True
        '
        'BtnExportToExcel
        '
        Me.BtnExportToExcel.Location = New System.Drawing.Point(974, 291)
        Me.BtnExportToExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnExportToExcel.Name = "BtnExportToExcel"
        Me.BtnExportToExcel.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.BtnExportToExcel.Size = New System.Drawing.Size(164, 31)
        Me.BtnExportToExcel.TabIndex = 175
        Me.BtnExportToExcel.Text = "Export to Excel"
        Me.BtnExportToExcel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExportToExcel.UseVisualStyleBackColor = True
        '
        'BtnRemoveMailList
        '
        Me.BtnRemoveMailList.Location = New System.Drawing.Point(974, 207)
        Me.BtnRemoveMailList.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnRemoveMailList.Name = "BtnRemoveMailList"
        Me.BtnRemoveMailList.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.BtnRemoveMailList.Size = New System.Drawing.Size(164, 31)
        Me.BtnRemoveMailList.TabIndex = 173
        Me.BtnRemoveMailList.Text = "Remove from Mail List**"
        Me.BtnRemoveMailList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRemoveMailList.UseVisualStyleBackColor = True
        '
        'BtnMailList
        '
        Me.BtnMailList.Location = New System.Drawing.Point(974, 161)
        Me.BtnMailList.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnMailList.Name = "BtnMailList"
        Me.BtnMailList.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.BtnMailList.Size = New System.Drawing.Size(164, 31)
        Me.BtnMailList.TabIndex = 172
        Me.BtnMailList.Text = "Put on Mail List**"
        Me.BtnMailList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMailList.UseVisualStyleBackColor = True
        '
        'TxtboxLastName
        '
        Me.TxtboxLastName.Location = New System.Drawing.Point(110, 55)
        Me.TxtboxLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtboxLastName.Name = "TxtboxLastName"
        Me.TxtboxLastName.Size = New System.Drawing.Size(116, 22)
        Me.TxtboxLastName.TabIndex = 170
        '
        'DgvPeople
        '
        Me.DgvPeople.AllowUserToAddRows = False
        Me.DgvPeople.AllowUserToDeleteRows = False
        Me.DgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPeople.Location = New System.Drawing.Point(19, 81)
        Me.DgvPeople.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvPeople.Name = "DgvPeople"
        Me.DgvPeople.ReadOnly = True
        Me.DgvPeople.RowHeadersWidth = 51
        Me.DgvPeople.Size = New System.Drawing.Size(940, 324)
        Me.DgvPeople.TabIndex = 171
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1126, 585)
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
        Me.BtnClose.Location = New System.Drawing.Point(1234, 585)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1MailLists
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.pnCenterContent)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1MailLists"
        Me.Text = "Frm1MailLists"
        Me.pnCenterContent.ResumeLayout(False)
        Me.pnCenterContent.PerformLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnCenterContent As Panel
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnCopySelection As Button
    Friend WithEvents BtnExportToExcel As Button
    Friend WithEvents BtnRemoveMailList As Button
    Friend WithEvents BtnMailList As Button
    Friend WithEvents TxtboxLastName As TextBox
    Friend WithEvents DgvPeople As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents lblCount As Label
    Friend WithEvents BtnEdit As PictureBox
    Friend WithEvents BtnHistory As Button
End Class
