<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1ClinicsVets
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
        Me.lblClinics = New System.Windows.Forms.Label()
        Me.lstboxClinics = New System.Windows.Forms.ListBox()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.dgvVets = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        CType(Me.dgvVets, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblClinics
        '
        Me.lblClinics.AutoSize = True
        Me.lblClinics.Location = New System.Drawing.Point(200, 100)
        Me.lblClinics.Name = "lblClinics"
        Me.lblClinics.Text = "Clinics"
        '
        'lstboxClinics
        '
        Me.lstboxClinics.Location = New System.Drawing.Point(200, 130)
        Me.lstboxClinics.Name = "lstboxClinics"
        Me.lstboxClinics.Size = New System.Drawing.Size(300, 400)
        Me.lstboxClinics.TabIndex = 2
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Location = New System.Drawing.Point(632, 90)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(100, 32)
        Me.BtnAddNew.TabIndex = 3
        Me.BtnAddNew.Text = "Add"
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(740, 90)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 32)
        Me.BtnEdit.TabIndex = 4
        Me.BtnEdit.Text = "Edit"
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(848, 90)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(100, 32)
        Me.BtnDelete.TabIndex = 5
        Me.BtnDelete.Text = "Delete"
        '
        'dgvVets
        '
        Me.dgvVets.AllowUserToAddRows = False
        Me.dgvVets.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvVets.ReadOnly = True
        Me.dgvVets.Location = New System.Drawing.Point(600, 130)
        Me.dgvVets.Name = "dgvVets"
        Me.dgvVets.Size = New System.Drawing.Size(350, 400)
        Me.dgvVets.TabIndex = 6
        '
        'BtnHelp
        '
        Me.BtnHelp.Location = New System.Drawing.Point(1040, 585)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 7
        Me.BtnHelp.Text = "Help"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1148, 585)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 8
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
        'Frm1ClinicsVets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1261, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblClinics)
        Me.Controls.Add(Me.lstboxClinics)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.dgvVets)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblMessage)
        Me.Name = "Frm1ClinicsVets"
        Me.Text = "Frm1ClinicsVets"
        CType(Me.dgvVets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblClinics As Label
    Friend WithEvents lstboxClinics As ListBox
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents dgvVets As DataGridView
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents lblMessage As Label
End Class
