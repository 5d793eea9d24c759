Imports System.Threading

Imports System.Collections.ObjectModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other code in this partial class attach handlers through Handles clauses. If
    ''' the field is later given a different CheckBox, those handlers move to the new instance and
    ''' stop firing for the old one.
    ''' </summary>
    Friend WithEvents SyncCheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Value set in code must lie between Minimum and Maximum or it throws. By dragging, the user
    ''' reaches at most Maximum - LargeChange + 1, for example 91 with Maximum 100 and LargeChange
    ''' 10.
    ''' </summary>
    Friend WithEvents SyncScrollBar1 As System.Windows.Forms.VScrollBar
    ''' <summary>
    ''' LinkClicked fires only for clicks inside LinkArea, which by default spans the whole Text, so
    ''' a shorter LinkArea leaves the rest of the label unclickable as a link.
    ''' </summary>
    Friend WithEvents DetailLinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents SyncCheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents SyncCheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents DetailLinkLabel14 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLinkLabel2 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Controls placed inside a Panel take their Location relative to the panel, so moving or
    ''' hiding the panel moves or hides all of its children together.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FlagCheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents FlagCheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents SzLinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' DoWork of a BackgroundWorker runs on a thread-pool thread. ProgressChanged and
    ''' RunWorkerCompleted come back on the UI thread when the worker was started from it, and
    ''' calling RunWorkerAsync while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents PackWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SyncWorker7 As System.ComponentModel.BackgroundWorker
    Friend WithEvents FELTOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents letoltkapottfile As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick only while Enabled is True and the UI message loop is
    ''' running. Interval is in milliseconds, and setting it below 1 throws.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents AutomatikusanLetöltendőFájlokListájaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Because ticks share the UI thread, a long-running Tick handler freezes the form and holds
    ''' back the Tick events of the other timers here until it returns.
    ''' </summary>
    Friend WithEvents LFEL As System.Windows.Forms.Timer
    Friend WithEvents FájlLetöltésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem has no built-in radio grouping: checking one item leaves the others'
    ''' Checked unchanged, and a click toggles Checked only when CheckOnClick is True.
    ''' </summary>
    Friend WithEvents MindigJelezzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SohaNeJelezzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' CancelAsync throws unless WorkerSupportsCancellation is True, and even then it only sets
    ''' CancellationPending. DoWork must poll that flag and set e.Cancel for the run to end as
    ''' cancelled.
    ''' </summary>
    Friend WithEvents BWale As System.ComponentModel.BackgroundWorker
    Friend WithEvents AutomatikusFájlLetöltéseEseténToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÍrjaFelülACélhelyenLévőtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeÍrjaFelülACélhelyenLévőtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Ticks arrive on the UI thread, so its handler may change form and control properties
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents AnimationTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' A Button's Click event also fires from the keyboard (Space, or Enter when it is the form's
    ''' AcceptButton), so Click handlers run for more than mouse use.
    ''' </summary>
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    ''' <summary>
    ''' ReportProgress throws InvalidOperationException unless WorkerReportsProgress is True on this
    ''' worker.
    ''' </summary>
    Friend WithEvents SyncWorkerEight As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Tick handlers of a Windows Forms Timer do not overlap. A handler slower than Interval delays
    ''' the next tick rather than running twice at once, unless it pumps messages with DoEvents.
    ''' </summary>
    Friend WithEvents megjelenit As System.Windows.Forms.Timer
    Friend WithEvents SFTPMentésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncWorkerNine As System.ComponentModel.BackgroundWorker
    Friend WithEvents eltuntet As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An exception thrown inside DoWork does not reach the caller of RunWorkerAsync. It arrives as
    ''' e.Error in RunWorkerCompleted, and reading e.Result there rethrows it.
    ''' </summary>
    Friend WithEvents STARTING As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A timer that is enabled before the form's message loop starts gives its first Tick only once
    ''' the loop is pumping messages.
    ''' </summary>
    Friend WithEvents START As System.Windows.Forms.Timer
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents KicsomagolásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FájlKüldésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MűveletekToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FTPHelyMegjelenítéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeladatÁtnevezéseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramMentésÁtnevezéseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÉrkezőFájlokKereséseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrissítésekKereséseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BejelentkezésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KilépésToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Setting Value in code raises ValueChanged but not Scroll, so logic bound only to Scroll runs
    ''' for user moves alone.
    ''' </summary>
    Friend WithEvents PanelVerticalScrollBar As System.Windows.Forms.VScrollBar
    Friend WithEvents ActionLinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents ActionLinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents ActionLinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents ActionLinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents StatusLinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents StatusLinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents StatusLinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents StatusLinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents OptionCheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents OptionCheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents OptionCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents OptionCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Worker10 As System.ComponentModel.BackgroundWorker
    Friend WithEvents KicsomagolásToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BejelentkezésiAdatokMentéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BejelentkezésiAdatokTörléseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The same BackgroundWorker rules apply as for the workers above: do not touch controls in
    ''' DoWork and do not start it again while IsBusy.
    ''' </summary>
    Friend WithEvents SegmentWorker As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Public fields such as this can be read and written by any code holding a reference to the
    ''' form, so their value at a given moment is not decided by this class alone. This one is a
    ''' Double starting at 0.
    ''' </summary>
    Public FadeLevel As Double
    Private RemainingPaths As String
    ''' <summary>
    ''' All three names are Double and start at 0.
    ''' </summary>
    Private IconResetTicks, UpdateRecheckTicks, ExtensionCount As Double
    ''' <summary>
    ''' Starts False, so it reads as unset until code assigns True.
    ''' </summary>
    Private t3szabad As Boolean
    ''' <summary>
    ''' VB checks Integer overflow by default, so incrementing this past 2147483647 throws
    ''' OverflowException instead of wrapping.
    ''' </summary>
    Private StartRetryTicks As Integer
    ''' <summary>
    ''' All three are String and stay Nothing until assigned.
    ''' </summary>
    Public FtpUser, FtpPassword, FtpHost As String
    Public eredmeny As Integer
    Public form5m As Boolean
    ''' <summary>
    ''' Converting a Double like this to Integer with CInt rounds half to even: 2.5 gives 2 and 3.5
    ''' gives 4.
    ''' </summary>
    Public ablakmeretx As Double
    ''' <summary>
    ''' Under the default Option Compare Binary, = on Strings is case-sensitive, so "FTP" and "ftp"
    ''' compare unequal.
    ''' </summary>
    Public Protocol As String
    Public ablakmerety As Double
    Public szervermappa As String
    Private almappa As String
    Public eredmeny1 As Integer
    ''' <summary>
    ''' Items cannot be added or removed through a ReadOnlyCollection, so changing this list means
    ''' assigning a new collection to the field.
    ''' </summary>
    Private FileList As ReadOnlyCollection(Of String)
    Private AnyExtension As Boolean
    Private RemainingExtensions As String
    Private NewValue As Double
    ''' <summary>
    ''' Both are Boolean and start False.
    ''' </summary>
    Public mindig, mindig1 As Boolean
    Private NextPath As String
    Public mittoltfel As String
    Private ShiftIndex As Double
    Private hiba As Boolean
    Private buffer As String
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the Private lines around it;
    ''' this one is a Double starting at 0.
    ''' </summary>
    Dim SubtotalOne As Double
    Private mostigennem As Boolean
    Private BaseCount As Double
    ''' <summary>
    ''' As String covers both names.
    ''' </summary>
    Private _sourcePath, _targetPath As String
    Private filenum As Double
    Private mindene As Boolean
    Private buffer1, TargetFile As String
    Private buffer2 As String
    Private TokenText As String
    Private EntryCount As Double
    Private PreviousHash As String
    ''' <summary>
    ''' Unassigned String fields are Nothing. The VB = operator treats Nothing as equal to "", but
    ''' member calls such as Length or Trim on them throw.
    ''' </summary>
    Private masol, masol1, masol2 As String
    Private talalte As Boolean
    Private FtpPath, FtpPathTwo As String
    ''' <summary>
    ''' A Double holds whole numbers exactly up to 2^53 (9007199254740992), so counting by 1 here
    ''' stays exact far past the Integer limit. Fractions do not add exactly: 0.1 + 0.2 is not =
    ''' 0.3.
    ''' </summary>
    Private Counter As Double
    Private ParentFolder As String
    Private _sourceTime, _targetTime As String
    Private _sourceSeconds, _targetSeconds As Double
    Private _sourcePart, _targetPart As String
    ''' <summary>
    ''' As Double covers all eight names, and each starts at 0.
    ''' </summary>
    Private LastRunYear As Double
    Private LastRunMonth As Double
    Private LastRunDay As Double
    Private LastRunMinute As Double
    Private DueYear As Double
    Private DueMonth As Double
    Private DueDay As Double
    Public mire As Double
    Public megjelen As Integer
    Public csomagolboo As Boolean
    ''' <summary>
    ''' As String applies to all three names.
    ''' </summary>
    Private ArchiveFormat, kiment, AddTarget As String
    Private HideOnNextTick As Boolean

    ''' <summary>
    ''' Both are Double starting at 0. Past 2^53, adding 1 to a Double no longer changes its value,
    ''' so a counter kept here would stop advancing rather than overflow.
    ''' </summary>
    Private IdleTicks, FirstUpdateCheckTicks As Double
    Public felhasznalonev As String
    ''' <summary>
    ''' If text in this form is split with VB's Split on "&lt;&gt;", the part before the first
    ''' separator is element 0. Splitting an empty string returns a one-element array holding "",
    ''' not an empty array.
    ''' </summary>
    Public fajlkuldment As String 'a fájlküldés címzettjei: "darab<>név<>..."
    Private RecipientListText As String
    ''' <summary>
    ''' Both names are Public Double and start at 0.
    ''' </summary>
    Public CheckFrequency, gyakoritimer As Double
    Private BufferOne, buf As String
    Public NoticeHeight, NoticeWidth As Double
    ''' <summary>
    ''' Public Integer starting at 0, like jelez below it.
    ''' </summary>
    Public merre As Integer
    Public jelez As Integer
    ''' <summary>
    ''' All three names are String.
    ''' </summary>
    Private TimerSixText, TimerFiveText, TimerFourText As String
    Private IncomingCount As Double
    Private AutoDownloadedNames As String
    ''' <summary>
    ''' Starts at 0 until code assigns a mode. As a plain Integer, nothing here limits it to any set
    ''' of allowed values.
    ''' </summary>
    Private OverwriteMode As Integer
    Private LoginLine As String
    Private FileName As String
    ''' <summary>
    ''' This is a separate field from FtpPassword and BackupFtpPassword, so assigning one leaves the
    ''' others unchanged.
    ''' </summary>
    Public Password As String
    Private LoginLineRest As String
    Private HoverPanel As String
    Private csekolhate As Boolean
    Private UpdatePromptClosed As Boolean
    ''' <summary>
    ''' Each of these eight Public String fields is independent: writing BackupFtpHost leaves
    ''' BackupSftpHost unchanged, and the same holds for the user, password and folder pairs.
    ''' </summary>
    Public BackupFtpHost As String
    Public BackupSftpHost As String
    Public BackupFtpUser As String
    Public BackupSftpUser As String
    Public BackupFtpPassword As String
    Public BackupSftpPassword As String
    Public BackupFtpFolder As String
    Public BackupSftpFolder As String
    ''' <summary>
    ''' Both this and mitmasol are Boolean and start False.
    ''' </summary>
    Private becskerdes As Boolean
    Private mitmasol As Boolean
    Private NextRunRare As String
    ''' <summary>
    ''' Integer starting at 0.
    ''' </summary>
    Private rakos As Integer
    ''' <summary>
    ''' Public String, as is honnanindul below it.
    ''' </summary>
    Public jscape As String
    Public honnanindul As String

End Class
