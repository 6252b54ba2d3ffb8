<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm1AnimalReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm1AnimalReport))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblObjectIdentification = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnPrintPreview = New System.Windows.Forms.Button()
        Me.BtnPrintReport = New System.Windows.Forms.Button()
        Me.dlgPrint = New System.Drawing.Printing.PrintDocument()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.picboxPhoto = New System.Windows.Forms.PictureBox()
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(554, 11)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 25)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "lblTitle"
        '
        'lblObjectIdentification
        '
        Me.lblObjectIdentification.AutoSize = True
        Me.lblObjectIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectIdentification.Location = New System.Drawing.Point(16, 11)
        Me.lblObjectIdentification.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblObjectIdentification.Name = "lblObjectIdentification"
        Me.lblObjectIdentification.Size = New System.Drawing.Size(176, 25)
        Me.lblObjectIdentification.TabIndex = 144
        Me.lblObjectIdentification.Text = "object identification"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(12, 485)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(122, 25)
        Me.lblMessage.TabIndex = 56
        Me.lblMessage.Text = "lblMessage"
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnClose.Location = New System.Drawing.Point(1040, 472)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BtnClose.Size = New System.Drawing.Size(100, 38)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnPrintPreview
        '
        Me.BtnPrintPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrintPreview.Location = New System.Drawing.Point(358, 172)
        Me.BtnPrintPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPrintPreview.Name = "BtnPrintPreview"
        Me.BtnPrintPreview.Size = New System.Drawing.Size(392, 44)
        Me.BtnPrintPreview.TabIndex = 58
        Me.BtnPrintPreview.Text = "Print Preview"
        Me.BtnPrintPreview.UseVisualStyleBackColor = True
        '
        'BtnPrintReport
        '
        Me.BtnPrintReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrintReport.Location = New System.Drawing.Point(358, 254)
        Me.BtnPrintReport.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPrintReport.Name = "BtnPrintReport"
        Me.BtnPrintReport.Size = New System.Drawing.Size(392, 44)
        Me.BtnPrintReport.TabIndex = 59
        Me.BtnPrintReport.Text = "Print Report"
        Me.BtnPrintReport.UseVisualStyleBackColor = True
        '
        'dlgPrint
        '
        Me.dlgPrint.DocumentName = "Animal Report"
        '
        'dlgPrintPreview
        '
        Me.dlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPrintPreview.Enabled = True
        Me.dlgPrintPreview.Icon = CType(resources.GetObject("dlgPrintPreview.Icon"), System.Drawing.Icon)
        Me.dlgPrintPreview.Name = "PrintPreviewDialog1"
        Me.dlgPrintPreview.UseAntiAlias = True
        Me.dlgPrintPreview.Visible = False
        '
        'picboxPhoto
        '
        Me.picboxPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picboxPhoto.Location = New System.Drawing.Point(937, 5)
        Me.picboxPhoto.Margin = New System.Windows.Forms.Padding(4)
        Me.picboxPhoto.Name = "picboxPhoto"
        Me.picboxPhoto.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.picboxPhoto.Size = New System.Drawing.Size(200, 160)
        Me.picboxPhoto.TabIndex = 11
        Me.picboxPhoto.TabStop = False
        '
        'Frm1AnimalReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 514)
        Me.Controls.Add(Me.BtnPrintReport)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.BtnPrintPreview)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.lblObjectIdentification)
        Me.Controls.Add(Me.picboxPhoto)
        Me.Controls.Add(Me.lblTitle)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm1AnimalReport"
        Me.Text = "Frm1AnimalReport"
        CType(Me.picboxPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblObjectIdentification As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents picboxPhoto As PictureBox
    Friend WithEvents BtnPrintPreview As Button
    Friend WithEvents BtnPrintReport As Button
    Friend WithEvents dlgPrint As Printing.PrintDocument
    Friend WithEvents dlgPrintPreview As PrintPreviewDialog
End Class
