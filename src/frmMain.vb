Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbFloCntlXonXoff As System.Windows.Forms.RadioButton
    Friend WithEvents rbFloCntlHw As System.Windows.Forms.RadioButton
    Friend WithEvents rbFloCntlNone As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' With no channel chosen, SelectedIndex is -1. Per-channel lookups driven by this box need
    ''' that case handled.
    ''' </summary>
    Friend WithEvents cmbSelectChan As System.Windows.Forms.ComboBox
    Friend WithEvents lblalignTemp As System.Windows.Forms.Label
    ''' <summary>
    ''' This timer raises Tick on the UI thread in the same way as Timer1, so the same limit on
    ''' blocking work applies.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ReadFullConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Warnformtxt As String 'used to hold warning text for Alignment forms
    Public alignwarn As Boolean = True 'used to show Alignment form text box

    ''' <summary>
    ''' An Integer field starts at 0, which is also a valid tab index. A stored value of 0 therefore
    ''' cannot signal that nothing was recorded yet.
    ''' </summary>
    Public tcMainIndex As Integer   'Used to access SelectedTitle
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes from 1, not 0. Its string keys compare without
    ''' regard to case, and Add with a key that is already present throws ArgumentException.
    ''' Declared without New, this field holds Nothing until an instance is assigned, so Add, Item
    ''' or Count before that raises NullReferenceException.
    ''' </summary>
    Dim colRemovedTabs As Collection    'Used to store Selected Tab


    ''' <summary>
    ''' This field holds Nothing until assigned. A TabPage taken out of tcMain.TabPages is no longer
    ''' a child of the form, so the form's Dispose does not reach it. A reference kept in a field
    ''' stays alive, and that page has to be disposed separately if it is never put back.
    ''' TabPages.Add appends at the end, so only Insert returns a page to its earlier position.
    ''' </summary>
    Dim RemovedTab As TabPage

    ''' <summary>
    ''' This field starts at 0 until assigned, and it is Public, so any code holding the form can
    ''' change it.
    ''' </summary>
    Public MyLength As Integer

End Class
