' Declares, for one part of the partial Frm1Home form, the menu items, buttons and logo picture
' box it can handle events from, plus private fields for a data set, two strings and an integer.
Imports System.Data.SQLite

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm1Home
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause on these fields receive their events, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents AnimalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalHealthToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents VolunteersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VolunteersToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MembershipsToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents GroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MailListsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DonationsToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents MedRemindersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BtnSpayNeuterVouchers As Button
    Friend WithEvents SpayNeuterVouchersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpayNeuterVouchersToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PicboxZALRINIXLogo As PictureBox
    Friend WithEvents SpayNeutersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnSpayNeuters As Button

    ''' <summary>
    ''' Starts as Nothing, as do the two string fields below, while artifactIds starts at 0 until
    ''' assigned.
    ''' </summary>
    Private dsRescue As DataSet
    Private m_choice As String
    Private m_requestingForm As String
    Private artifactIds As Integer

End Class
