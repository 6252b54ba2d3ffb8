<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1HealthSearch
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
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.TxtboxName = New System.Windows.Forms.TextBox()
        Me.lblAnimal = New System.Windows.Forms.Label()
        Me.TxtboxAnimal = New System.Windows.Forms.TextBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.TxtboxType = New System.Windows.Forms.TextBox()
        Me.lblKind = New System.Windows.Forms.Label()
        Me.TxtboxKind = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.TxtboxNotes = New System.Windows.Forms.TextBox()
        Me.dgvHealthEntries = New System.Windows.Forms.DataGridView()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(651, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(20, 100)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(40, 17)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        Me.lblName.AutoSize = True
        '
        'TxtboxName
        '
        Me.TxtboxName.Location = New System.Drawing.Point(20, 120)
        Me.TxtboxName.Name = "TxtboxName"
        Me.TxtboxName.Size = New System.Drawing.Size(150, 22)
        Me.TxtboxName.TabIndex = 2
        Me.TxtboxName.Text = ""
        '
        'lblAnimal
        '
        Me.lblAnimal.Location = New System.Drawing.Point(180, 100)
        Me.lblAnimal.Name = "lblAnimal"
        Me.lblAnimal.Size = New System.Drawing.Size(48, 17)
        Me.lblAnimal.TabIndex = 3
        Me.lblAnimal.Text = "Animal"
        Me.lblAnimal.AutoSize = True
        '
        'TxtboxAnimal
        '
        Me.TxtboxAnimal.Location = New System.Drawing.Point(180, 120)
        Me.TxtboxAnimal.Name = "TxtboxAnimal"
        Me.TxtboxAnimal.Size = New System.Drawing.Size(120, 22)
        Me.TxtboxAnimal.TabIndex = 4
        Me.TxtboxAnimal.Text = ""
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(310, 100)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(40, 17)
        Me.lblType.TabIndex = 5
        Me.lblType.Text = "Type"
        Me.lblType.AutoSize = True
        '
        'TxtboxType
        '
        Me.TxtboxType.Location = New System.Drawing.Point(310, 120)
        Me.TxtboxType.Name = "TxtboxType"
        Me.TxtboxType.Size = New System.Drawing.Size(120, 22)
        Me.TxtboxType.TabIndex = 6
        Me.TxtboxType.Text = ""
        '
        'lblKind
        '
        Me.lblKind.Location = New System.Drawing.Point(440, 100)
        Me.lblKind.Name = "lblKind"
        Me.lblKind.Size = New System.Drawing.Size(40, 17)
        Me.lblKind.TabIndex = 7
        Me.lblKind.Text = "Kind"
        Me.lblKind.AutoSize = True
        '
        'TxtboxKind
        '
        Me.TxtboxKind.Location = New System.Drawing.Point(440, 120)
        Me.TxtboxKind.Name = "TxtboxKind"
        Me.TxtboxKind.Size = New System.Drawing.Size(200, 22)
        Me.TxtboxKind.TabIndex = 8
        Me.TxtboxKind.Text = ""
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(650, 100)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(40, 17)
        Me.lblNotes.TabIndex = 9
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.AutoSize = True
        '
        'TxtboxNotes
        '
        Me.TxtboxNotes.Location = New System.Drawing.Point(650, 120)
        Me.TxtboxNotes.Name = "TxtboxNotes"
        Me.TxtboxNotes.Size = New System.Drawing.Size(300, 22)
        Me.TxtboxNotes.TabIndex = 10
        Me.TxtboxNotes.Text = ""
        '
        'dgvHealthEntries
        '
        Me.dgvHealthEntries.Location = New System.Drawing.Point(20, 160)
        Me.dgvHealthEntries.Name = "dgvHealthEntries"
        Me.dgvHealthEntries.Size = New System.Drawing.Size(1300, 400)
        Me.dgvHealthEntries.TabIndex = 11
        Me.dgvHealthEntries.AllowUserToAddRows = False
        Me.dgvHealthEntries.AllowUserToDeleteRows = False
        Me.dgvHealthEntries.ReadOnly = True
        Me.dgvHealthEntries.MultiSelect = False
        Me.dgvHealthEntries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHealthEntries.RowHeadersWidth = 30
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(20, 565)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(72, 17)
        Me.lblCount.TabIndex = 12
        Me.lblCount.Text = "0 entries"
        Me.lblCount.AutoSize = True
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 13
        Me.lblMessage.Text = "lblMessage"
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'BtnHelp
        '
        Me.BtnHelp.Location = New System.Drawing.Point(1014, 582)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 14
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(1124, 582)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 38)
        Me.BtnEdit.TabIndex = 15
        Me.BtnEdit.Text = "Open"
        Me.BtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1234, 582)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 16
        Me.BtnClose.Text = "Close"
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1HealthSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.TxtboxName)
        Me.Controls.Add(Me.lblAnimal)
        Me.Controls.Add(Me.TxtboxAnimal)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.TxtboxType)
        Me.Controls.Add(Me.lblKind)
        Me.Controls.Add(Me.TxtboxKind)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.TxtboxNotes)
        Me.Controls.Add(Me.dgvHealthEntries)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1HealthSearch"
        Me.Text = "Frm1HealthSearch"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblName As Label
    Friend WithEvents TxtboxName As TextBox
    Friend WithEvents lblAnimal As Label
    Friend WithEvents TxtboxAnimal As TextBox
    Friend WithEvents lblType As Label
    Friend WithEvents TxtboxType As TextBox
    Friend WithEvents lblKind As Label
    Friend WithEvents TxtboxKind As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents TxtboxNotes As TextBox
    Friend WithEvents dgvHealthEntries As DataGridView
    Friend WithEvents lblCount As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnClose As Button
End Class
