<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1Animals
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
        Me.lblAnimalName = New System.Windows.Forms.Label()
        Me.TxtboxAnimalName = New System.Windows.Forms.TextBox()
        Me.cmdRepopulate = New System.Windows.Forms.Button()
        Me.lblAnimalCount = New System.Windows.Forms.Label()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.lblNav = New System.Windows.Forms.Label()
        Me.CmbboxNav = New System.Windows.Forms.ComboBox()
        Me.DgvAnimals = New System.Windows.Forms.DataGridView()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvAnimals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(600, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.Text = "lblTitle"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(137, 100)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(0, 25)
        '
        'lblAnimalName
        '
        Me.lblAnimalName.AutoSize = True
        Me.lblAnimalName.Location = New System.Drawing.Point(137, 155)
        Me.lblAnimalName.Name = "lblAnimalName"
        Me.lblAnimalName.Text = "Name"
        '
        'TxtboxAnimalName
        '
        Me.TxtboxAnimalName.Location = New System.Drawing.Point(190, 152)
        Me.TxtboxAnimalName.Name = "TxtboxAnimalName"
        Me.TxtboxAnimalName.Size = New System.Drawing.Size(180, 22)
        Me.TxtboxAnimalName.TabIndex = 1
        '
        'cmdRepopulate
        '
        Me.cmdRepopulate.Location = New System.Drawing.Point(390, 149)
        Me.cmdRepopulate.Name = "cmdRepopulate"
        Me.cmdRepopulate.Size = New System.Drawing.Size(217, 28)
        Me.cmdRepopulate.TabIndex = 2
        Me.cmdRepopulate.UseVisualStyleBackColor = True
        '
        'lblAnimalCount
        '
        Me.lblAnimalCount.AutoSize = True
        Me.lblAnimalCount.Location = New System.Drawing.Point(620, 155)
        Me.lblAnimalCount.Name = "lblAnimalCount"
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Location = New System.Drawing.Point(790, 149)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(80, 28)
        Me.BtnAddNew.TabIndex = 3
        Me.BtnAddNew.Text = "Add"
        Me.BtnAddNew.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(875, 149)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(80, 28)
        Me.BtnEdit.TabIndex = 4
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(960, 149)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(80, 28)
        Me.BtnDelete.TabIndex = 5
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'lblNav
        '
        Me.lblNav.AutoSize = True
        Me.lblNav.Location = New System.Drawing.Point(137, 548)
        Me.lblNav.Name = "lblNav"
        Me.lblNav.Text = "For the selected animal(s)"
        '
        'CmbboxNav
        '
        Me.CmbboxNav.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbboxNav.Items.AddRange(New Object() {"Milestones*", "Health History*", "SOAPs*", "Meds*", "Prescriptions*", "Vaccinations*", "Behaviors*", "Attachments*", "", "Behaviors**", "Relocate**", "Diary**", "", "Wide Exposure"})
        Me.CmbboxNav.Location = New System.Drawing.Point(320, 545)
        Me.CmbboxNav.Name = "CmbboxNav"
        Me.CmbboxNav.Size = New System.Drawing.Size(220, 24)
        Me.CmbboxNav.TabIndex = 7
        '
        'DgvAnimals
        '
        Me.DgvAnimals.AllowUserToAddRows = False
        Me.DgvAnimals.AllowUserToDeleteRows = False
        Me.DgvAnimals.AllowUserToOrderColumns = True
        Me.DgvAnimals.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgvAnimals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAnimals.Location = New System.Drawing.Point(137, 187)
        Me.DgvAnimals.Name = "DgvAnimals"
        Me.DgvAnimals.ReadOnly = True
        Me.DgvAnimals.RowHeadersWidth = 51
        Me.DgvAnimals.Size = New System.Drawing.Size(1021, 345)
        Me.DgvAnimals.TabIndex = 6
        Me.DgvAnimals.TabStop = False
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1058, 580)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 32)
        Me.BtnClose.TabIndex = 8
        Me.BtnClose.Text = "Done"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm1Animals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblAnimalName)
        Me.Controls.Add(Me.TxtboxAnimalName)
        Me.Controls.Add(Me.cmdRepopulate)
        Me.Controls.Add(Me.lblAnimalCount)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.DgvAnimals)
        Me.Controls.Add(Me.lblNav)
        Me.Controls.Add(Me.CmbboxNav)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1Animals"
        Me.Text = "Frm1Animals"
        CType(Me.DgvAnimals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblAnimalName As Label
    Friend WithEvents TxtboxAnimalName As TextBox
    Friend WithEvents cmdRepopulate As Button
    Friend WithEvents lblAnimalCount As Label
    Friend WithEvents BtnAddNew As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents lblNav As Label
    Friend WithEvents CmbboxNav As ComboBox
    Friend WithEvents DgvAnimals As DataGridView
    Friend WithEvents BtnClose As Button
End Class
