<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AnimalTypes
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
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.dgvAnimalTypes = New System.Windows.Forms.DataGridView()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.dgvAnimalTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(500, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "lblTitle"
        '
        'dgvAnimalTypes
        '
        Me.dgvAnimalTypes.AllowUserToAddRows = False
        Me.dgvAnimalTypes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvAnimalTypes.Location = New System.Drawing.Point(420, 130)
        Me.dgvAnimalTypes.Name = "dgvAnimalTypes"
        Me.dgvAnimalTypes.ReadOnly = True
        Me.dgvAnimalTypes.Size = New System.Drawing.Size(317, 334)
        Me.dgvAnimalTypes.TabIndex = 1
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Location = New System.Drawing.Point(420, 90)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(100, 32)
        Me.BtnAddNew.TabIndex = 2
        Me.BtnAddNew.Text = "Add"
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(528, 90)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 32)
        Me.BtnEdit.TabIndex = 3
        Me.BtnEdit.Text = "Edit"
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(636, 90)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(100, 32)
        Me.BtnDelete.TabIndex = 4
        Me.BtnDelete.Text = "Delete"
        '
        'BtnHelp
        '
        Me.BtnHelp.Location = New System.Drawing.Point(1040, 585)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 5
        Me.BtnHelp.Text = "Help"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.Text = "Close"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Location = New System.Drawing.Point(13, 596)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Text = "lblMessage"
        '
        'Frm1AnimalTypes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.dgvAnimalTypes)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblMessage)
        Me.Name = "Frm1AnimalTypes"
        Me.Text = "Frm1AnimalTypes"
        CType(Me.dgvAnimalTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents dgvAnimalTypes As DataGridView
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
End Class
