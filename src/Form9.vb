' Declares a Windows Forms window with two picture previews, two list boxes with vertical scroll
' bars, buttons, group boxes, a menu strip, a status strip with a progress bar, a folder browser,
' a timer and two background workers, plus the private arrays and scalars its logic keeps. The
' constructor runs InitializeComponent before anything else. Dispose releases the designer's
' components container and then always hands off to the base form. Every array field is sized
' once, when the form is created, with inclusive upper bounds.
Imports System.Collections.ObjectModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Until InitializeComponent runs, every WithEvents control field below is Nothing, so no code
    ''' in the constructor may touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form is disposed even if disposing the container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose, when disposing is True.
            ' During finalization only the base call runs, and a form whose container was never
            ' created skips this step.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls. Assigning a different
    ''' control to one of these fields moves its handlers to the new instance.
    ''' </summary>
    Friend WithEvents SecondPreview As System.Windows.Forms.PictureBox
    Friend WithEvents FirstPreview As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar2 As System.Windows.Forms.VScrollBar
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SzinkronizálásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖsszehasonlításToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SzinkronizálásToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalOldalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TallózásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TörlésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobbOldalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TallózásToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TörlésToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeállításokToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalNyílToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EgyenlőToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobbNyílToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KijelöltFájlokTörléseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BezárásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KijelöltToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobbraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MegfordítToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeJMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeBMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents modpan As System.Windows.Forms.Panel
    Friend WithEvents modositva As System.Windows.Forms.Label
    Friend WithEvents BeállításokToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MódosításDátumánakMegjelenítéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents folyamat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' A BackgroundWorker runs DoWork off the UI thread. Its ProgressChanged and RunWorkerCompleted
    ''' events are raised on the thread that started it, when that thread has a Windows Forms
    ''' synchronization context.
    ''' </summary>
    Friend WithEvents CompareWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents ProgressTimer As System.Windows.Forms.Timer
    Friend WithEvents CopyWorker As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Dim at class level declares Private fields. Being a Double, whole-number counts stay exact
    ''' only up to 2^53, about 9.0e15.
    ''' </summary>
    Dim _extensionEntryIndex As Double
    Dim _extensionList As String
    Dim _additionalExtensions As Double
    ''' <summary>
    ''' VB array bounds are inclusive, so this array holds 10001 entries, at indices 0 through
    ''' 10000.
    ''' </summary>
    Dim vege(10000) As String

    ''' <summary>
    ''' The single As clause types all three names as String, and each starts as Nothing.
    ''' </summary>
    Dim kiment, _extensionCount, _nextExtension As String

    ''' <summary>
    ''' The first index runs 0..3 and the second 0..100001, giving 4 × 100002 = 400008 string slots.
    ''' </summary>
    Dim FileTable(3, 100001) As String

    Dim mindene As Boolean

    ''' <summary>
    ''' This field stays Nothing until it is assigned, so any member access before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim ReadOnlyEntries As ReadOnlyCollection(Of String)

    Dim masol, masol1, masol2, masol22, masol3, masol33 As String
    Dim talalte As Boolean
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes from 1, unlike the zero-based arrays around it.
    ''' </summary>
    Dim segit As New Collection
    Dim _fileTimeText2, _fileTimeText1, _timePart1, _timePart2 As String
    Dim _secondsOfDay1, _secondsOfDay2 As Double

    Dim _dateVerdict As String
    Dim val As Double

    Dim hollenyom, holfelenged As Double
    ''' <summary>
    ''' The As Boolean clause covers both arrays. Each holds 100001 flags at indices 0..100000, and
    ''' all start False.
    ''' </summary>
    Dim _selectedRight(100000), _selectedLeft(100000) As Boolean

    Dim lenyom As Boolean
    ''' <summary>
    ''' This array has 4 × 100001 slots. Its second bound is one less than FileTable's, so index
    ''' 100001 is valid there but out of range here.
    ''' </summary>
    Dim ListEntries(3, 100000) As String

    ''' <summary>
    ''' Eleven slots, at indices 0 through 10.
    ''' </summary>
    Dim ProgressLines(10) As String

    Dim li2selit, li1selit As String
    Dim _extensionFilterOn As Boolean
    ''' <summary>
    ''' Int32 tops out at 2147483647, unlike the Double counters above.
    ''' </summary>
    Dim _extensionEntryEnd As Int32

    ''' <summary>
    ''' Each array holds 1001 strings at indices 0..1000, and every element starts as Nothing.
    ''' </summary>
    Dim _extensionEntriesChecked(1000), _extensionEntries(1000) As String

    ''' <summary>
    ''' As New gives each name its own separate ListBox, created along with the form. This
    ''' declaration does not add either one to any control collection.
    ''' </summary>
    Dim listbox3, listbox5 As New ListBox
    Dim valtszabad As Boolean
End Class
