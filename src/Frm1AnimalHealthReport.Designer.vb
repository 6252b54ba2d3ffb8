<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AnimalHealthReport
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
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnPrintPreview = New System.Windows.Forms.Button()
        Me.BtnPrintReport = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.dlgPrint = New System.Drawing.Printing.PrintDocument()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(560, 11)
        Me.lblTitle.Name = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Text = "object identification"
        '
        'picboxPhoto
        '
        Me.picboxPhoto.Location = New System.Drawing.Point(1080, 11)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Size = New System.Drawing.Size(130, 110)
        Me.picboxPhoto.TabIndex = 1
        Me.picboxPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxPhoto.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(40, 130)
        Me.lblMessage.Name = "lblMessage"
        '
        'BtnPrintPreview
        '
        Me.BtnPrintPreview.Location = New System.Drawing.Point(358, 172)
        Me.BtnPrintPreview.Name = "BtnPrintPreview"
        Me.BtnPrintPreview.Size = New System.Drawing.Size(392, 44)
        Me.BtnPrintPreview.TabIndex = 2
        Me.BtnPrintPreview.Text = "Print Preview"
        Me.BtnPrintPreview.UseVisualStyleBackColor = True
        '
        'BtnPrintReport
        '
        Me.BtnPrintReport.Location = New System.Drawing.Point(358, 232)
        Me.BtnPrintReport.Name = "BtnPrintReport"
        Me.BtnPrintReport.Size = New System.Drawing.Size(392, 44)
        Me.BtnPrintReport.TabIndex = 3
        Me.BtnPrintReport.Text = "Print Report"
        Me.BtnPrintReport.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(1090, 570)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 32)
        Me.BtnClose.TabIndex = 4
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'dlgPrint
        '
        Me.dlgPrint.DocumentName = "Animal Health Report"
        '
        'dlgPrintPreview
        '
        Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPrintPreview.Name = "PrintPreviewDialog1"
        Me.dlgPrintPreview.UseAntiAlias = True
        Me.dlgPrintPreview.Visible = False
        '
        'Frm1AnimalHealthReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 630)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnPrintPreview)
        Me.Controls.Add(Me.BtnPrintReport)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "Frm1AnimalHealthReport"
        Me.Text = "Frm1AnimalHealthReport"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents BtnPrintPreview As Button
    Friend WithEvents BtnPrintReport As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents dlgPrint As Printing.PrintDocument
    Friend WithEvents dlgPrintPreview As PrintPreviewDialog
End Class
