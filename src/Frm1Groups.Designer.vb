<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Groups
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.dgvGroups = New System.Windows.Forms.DataGridView()
        Me.BtnStatusChange = New System.Windows.Forms.Button()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnMembers = New System.Windows.Forms.Button()
        Me.BtnDeactivate = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.dgvGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(560, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(200, 70)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Active Groups"
        '
        'dgvGroups
        '
        Me.dgvGroups.AllowUserToAddRows = False
        Me.dgvGroups.AllowUserToDeleteRows = False
        Me.dgvGroups.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGroups.ReadOnly = True
        Me.dgvGroups.Location = New System.Drawing.Point(200, 100)
        Me.dgvGroups.Name = "dgvGroups"
        Me.dgvGroups.Size = New System.Drawing.Size(760, 420)
        Me.dgvGroups.TabIndex = 2
        '
        'BtnStatusChange
        '
        Me.BtnStatusChange.Location = New System.Drawing.Point(980, 100)
        Me.BtnStatusChange.Name = "BtnStatusChange"
        Me.BtnStatusChange.Size = New System.Drawing.Size(180, 38)
        Me.BtnStatusChange.TabIndex = 3
        Me.BtnStatusChange.Text = "Show Inactive Groups"
        Me.BtnStatusChange.UseVisualStyleBackColor = True
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Location = New System.Drawing.Point(980, 150)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(180, 38)
        Me.BtnAddNew.TabIndex = 4
        Me.BtnAddNew.Text = "Add New Group"
        Me.BtnAddNew.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(980, 200)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(180, 38)
        Me.BtnEdit.TabIndex = 5
        Me.BtnEdit.Text = "Edit Group"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnMembers
        '
        Me.BtnMembers.Location = New System.Drawing.Point(980, 250)
        Me.BtnMembers.Name = "BtnMembers"
        Me.BtnMembers.Size = New System.Drawing.Size(180, 38)
        Me.BtnMembers.TabIndex = 6
        Me.BtnMembers.Text = "Members"
        Me.BtnMembers.UseVisualStyleBackColor = True
        '
        'BtnDeactivate
        '
        Me.BtnDeactivate.Location = New System.Drawing.Point(980, 300)
        Me.BtnDeactivate.Name = "BtnDeactivate"
        Me.BtnDeactivate.Size = New System.Drawing.Size(180, 38)
        Me.BtnDeactivate.TabIndex = 7
        Me.BtnDeactivate.Text = "Deactivate Group"
        Me.BtnDeactivate.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.TabIndex = 8
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Groups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.dgvGroups)
        Me.Controls.Add(Me.BtnStatusChange)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnMembers)
        Me.Controls.Add(Me.BtnDeactivate)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Groups"
        Me.Text = "Frm1Groups"
        CType(Me.dgvGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblStatus As Label
    Friend WithEvents dgvGroups As DataGridView
    Friend WithEvents BtnStatusChange As Button
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnMembers As Button
    Friend WithEvents BtnDeactivate As Button
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnClose As Button
End Class
