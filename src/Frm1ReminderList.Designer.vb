<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm1ReminderList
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1ReminderList))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnDelete = New System.Windows.Forms.PictureBox()
        Me.BtnReminderList = New System.Windows.Forms.PictureBox()
        Me.dgvReminders = New System.Windows.Forms.DataGridView()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.numUpDwnDays = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblGo = New System.Windows.Forms.Label()
        Me.BtnCompleteReminder = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.rbNumberOfDays = New System.Windows.Forms.RadioButton()
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnReminderList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvReminders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUpDwnDays, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblMessage.Location = New System.Drawing.Point(16, 588)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnDelete
        '
        Me.BtnDelete.BackgroundImage = CType(resources.GetObject("BtnDelete.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDelete.Location = New System.Drawing.Point(1060, 100)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(40, 37)
        Me.BtnDelete.TabIndex = 328
        Me.BtnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDelete, "Delete")
        '
        'BtnReminderList
        '
        Me.BtnReminderList.BackgroundImage = CType(resources.GetObject("BtnReminderList.BackgroundImage"), System.Drawing.Image)
        Me.BtnReminderList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnReminderList.Location = New System.Drawing.Point(1108, 100)
        Me.BtnReminderList.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnReminderList.Name = "BtnReminderList"
        Me.BtnReminderList.Size = New System.Drawing.Size(40, 37)
        Me.BtnReminderList.TabIndex = 134
        Me.BtnReminderList.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnReminderList, "Print Reminder List")
        '
        'dgvReminders
        '
        Me.dgvReminders.AllowUserToAddRows = False
        Me.dgvReminders.AllowUserToDeleteRows = False
        Me.dgvReminders.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvReminders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReminders.Location = New System.Drawing.Point(73, 141)
        Me.dgvReminders.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvReminders.Name = "dgvReminders"
        Me.dgvReminders.RowHeadersWidth = 51
        Me.dgvReminders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReminders.Size = New System.Drawing.Size(1075, 413)
        Me.dgvReminders.TabIndex = 58
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnHelp.Location = New System.Drawing.Point(1131, 573)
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
        Me.BtnClose.Location = New System.Drawing.Point(1239, 573)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'numUpDwnDays
        '
        Me.numUpDwnDays.Location = New System.Drawing.Point(513, 110)
        Me.numUpDwnDays.Name = "numUpDwnDays"
        Me.numUpDwnDays.Size = New System.Drawing.Size(53, 22)
        Me.numUpDwnDays.TabIndex = 329
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(573, 114)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 17)
        Me.Label1.TabIndex = 330
        Me.Label1.Text = "days"
        '
        'lblGo
        '
        Me.lblGo.Image = CType(resources.GetObject("lblGo.Image"), System.Drawing.Image)
        Me.lblGo.Location = New System.Drawing.Point(867, 80)
        Me.lblGo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGo.Name = "lblGo"
        Me.lblGo.Size = New System.Drawing.Size(53, 57)
        Me.lblGo.TabIndex = 332
        Me.lblGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnCompleteReminder
        '
        Me.BtnCompleteReminder.Location = New System.Drawing.Point(1155, 157)
        Me.BtnCompleteReminder.Name = "BtnCompleteReminder"
        Me.BtnCompleteReminder.Size = New System.Drawing.Size(159, 30)
        Me.BtnCompleteReminder.TabIndex = 333
        Me.BtnCompleteReminder.Text = "Complete Reminder**"
        Me.BtnCompleteReminder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCompleteReminder.UseVisualStyleBackColor = True
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(81, 559)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(43, 17)
        Me.lblCount.TabIndex = 334
        Me.lblCount.Text = "count"
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Location = New System.Drawing.Point(96, 113)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(148, 21)
        Me.rbAll.TabIndex = 335
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "Show all reminders"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'rbNumberOfDays
        '
        Me.rbNumberOfDays.AutoSize = True
        Me.rbNumberOfDays.Location = New System.Drawing.Point(307, 113)
        Me.rbNumberOfDays.Name = "rbNumberOfDays"
        Me.rbNumberOfDays.Size = New System.Drawing.Size(203, 21)
        Me.rbNumberOfDays.TabIndex = 336
        Me.rbNumberOfDays.TabStop = True
        Me.rbNumberOfDays.Text = "Show all reminders for next "
        Me.rbNumberOfDays.UseVisualStyleBackColor = True
        '
        'Frm1ReminderList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 618)
        Me.Controls.Add(Me.rbNumberOfDays)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.BtnCompleteReminder)
        Me.Controls.Add(Me.lblGo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.numUpDwnDays)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnReminderList)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.dgvReminders)
        Me.Controls.Add(Me.lblTitle)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1ReminderList"
        Me.Text = "Frm1ReminderList"
        CType(Me.BtnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnReminderList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvReminders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUpDwnDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents dgvReminders As DataGridView
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnReminderList As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnDelete As PictureBox
    Friend WithEvents numUpDwnDays As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents lblGo As Label
    Friend WithEvents BtnCompleteReminder As Button
    Friend WithEvents lblCount As Label
    Friend WithEvents rbAll As RadioButton
    Friend WithEvents rbNumberOfDays As RadioButton
End Class
