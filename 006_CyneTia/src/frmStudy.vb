' Defines the main study window as a Windows Forms form: the menus, ribbon tabs, buttons, labels,
' timers and print documents it hosts, and the fields its event handlers share. The string fields
' hold the current file location, and globalTestVer holds a per-test identifier. The print fields
' hold the output mode, the page counters and per-page size tables. The constructor applies the
' system message-box font and then builds the controls. Any exception during that step is logged
' and reported, and then the whole application stops. Dispose releases the components container
' before handing off to the base form.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports CyneTia.JC.Global
Imports CyneTia.JC.Common
Imports CyneTia.JC.Libs
Imports Newtonsoft.Json
Imports System.Drawing.Printing
Imports System.Threading
Imports TXTextControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStudy

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Win32 ClosePrinter imported from winspool.Drv, taking a printer handle and returning nonzero
    ''' on success. Because it is Shared and Public, it can be called without a form instance. The
    ''' handle must come from a matching Win32 open-printer call.
    ''' </summary>
    <DllImport("winspool.Drv", EntryPoint:="ClosePrinter")> _
    Public Shared Function ClosePrinter( _
    ByVal p0 As IntPtr) _
        As Integer
    End Function

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike the menu fields below, this tooltip is declared without WithEvents, so no Handles
    ''' clause can attach to its events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The menu items are Public and WithEvents. Code outside the form can reach them, and
    ''' assigning a new item to a field moves any Handles-bound handlers onto the new item.
    ''' </summary>
    Public WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPort As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The name mnuCloes is used exactly as declared, so any handler bound to it must spell it the
    ''' same way.
    ''' </summary>
    Public WithEvents mnuCloes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFlashCard As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSwitch As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuResetMastered As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFactFinder As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAdvanced As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuQuestion As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuQuestionSheet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNoteCards As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAvery5388 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuIndividualNotecards As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFillInBlank As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMultipleChoice As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMatching As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPractice As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveStudySheet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveNoteCards As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveFillInTheBlank As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveMultipleChoice As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveMatching As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSavePracticeTests As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGenerate As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDownload As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The numbered menu items are Friend, so only code in this assembly can reach them.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GlassButton1 As Glass.GlassButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Three separate timers let independent periodic tasks run at different intervals. Each Tick
    ''' handler runs on the UI thread.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GlassButton2 As Glass.GlassButton
    Friend WithEvents GlassButton3 As Glass.GlassButton
    Friend WithEvents GlassButton4 As Glass.GlassButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each PrintDocument is a separate WithEvents field, so each one can have its own PrintPage
    ''' handler and page layout.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RibbonButton1 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton2 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton3 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton4 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton5 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton6 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton7 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton8 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton9 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton10 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton11 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton12 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton13 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton14 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton15 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton16 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton17 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton18 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton19 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton20 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton21 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton22 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton23 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton24 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton25 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton26 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton27 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton28 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton29 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton30 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton31 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton32 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton33 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton34 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton35 As pzRibbon.jcRibbonButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' PrintDocument2 through PrintDocument9 follow the same pattern as PrintDocument1, one
    ''' document per kind of printed output.
    ''' </summary>
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument5 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument6 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument7 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument8 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents PrintDocument9 As System.Drawing.Printing.PrintDocument
    Friend WithEvents WrappingRadioButton1 As WrappingRadioButton
    Friend WithEvents WrappingRadioButton2 As WrappingRadioButton
    Friend WithEvents WrappingRadioButton3 As WrappingRadioButton
    Friend WithEvents WrappingRadioButton4 As WrappingRadioButton
    Friend WithEvents GlassButton5 As Glass.GlassButton
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlassButton6 As Glass.GlassButton
    ''' <summary>
    ''' The ribbon tab control holds the five tab pages declared next, and the ribbon group boxes
    ''' and buttons are grouped inside those tabs.
    ''' </summary>
    Friend WithEvents EnhancedRibbon1 As pzRibbon.jcTabControl
    Friend WithEvents RibbonTab1 As pzRibbon.jcTabPage
    Friend WithEvents RibbonTab2 As pzRibbon.jcTabPage
    Friend WithEvents RibbonTab3 As pzRibbon.jcTabPage
    Friend WithEvents RibbonTab4 As pzRibbon.jcTabPage
    Friend WithEvents RibbonTab5 As pzRibbon.jcTabPage
    Friend WithEvents RibbonGroupBox1 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonGroupBox2 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonGroupBox3 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonGroupBox4 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonGroupBox5 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonGroupBox6 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonButton36 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton37 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton38 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonGroupBox7 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonGroupBox8 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonGroupBox9 As pzRibbon.jcRibbonGroupBox
    ''' <summary>
    ''' This context menu contains ToolStripMenuItem31 and ToolStripMenuItem32.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RibbonGroupBox10 As pzRibbon.jcRibbonGroupBox
    Friend WithEvents RibbonButton39 As pzRibbon.jcRibbonButton
    Friend WithEvents RibbonButton40 As pzRibbon.jcRibbonButton
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlassButton7 As Glass.GlassButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents RibbonButton41 As pzRibbon.jcRibbonButton
    Friend WithEvents GlassButton8 As Glass.GlassButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GlassButton9 As Glass.GlassButton
    Friend WithEvents RibbonButton42 As pzRibbon.jcRibbonButton

    'globally used variables
    Public defaultFilename As String
    ''' <summary>
    ''' These path strings are Nothing until something assigns them. Code that reads them must
    ''' handle Nothing as well as an empty string.
    ''' </summary>
    Public filename As String
    Public PartialPath As String
    Public fullPath As String
    ''' <summary>
    ''' Kept separate from fullPath so the most recent save location can be compared with or
    ''' restored after the current path changes.
    ''' </summary>
    Public previousSaveFullPath As String
    ''' <summary>
    ''' Defaults to False until set.
    ''' </summary>
    Public isValidActivation As Boolean
    ''' <summary>
    ''' Being a Long, this starts at 0 before any test is assigned.
    ''' </summary>
    Public globalTestVer As Long 'this is the unique identifier per test

    ''' <summary>
    ''' Private field that defaults to False.
    ''' </summary>
    Dim toHideSearch As Boolean
    Dim sysLanguage As String
    ''' <summary>
    ''' Both core-class references stay Nothing until assigned. Any member access before that raises
    ''' NullReferenceException.
    ''' </summary>
    Dim stxupd As CoreClasses.stxUpdater
    Dim objAct As CoreClasses.Activation
    ''' <summary>
    ''' Holds at most one frmCorrect instance at a time, and it is Nothing until one is created.
    ''' </summary>
    Dim mfrmCorrect As frmCorrect

    ''' <summary>
    ''' maxPrintPage starts at 0, and currPrintPage is explicitly 0. These initializers run only
    ''' once, when the form is constructed, so nothing here resets the counters between print jobs.
    ''' </summary>
    Dim maxPrintPage As Integer
    Dim currPrintPage As Integer = 0
    ''' <summary>
    ''' Defaults to False, which selects the ordinary print path rather than the fact-finder one.
    ''' </summary>
    Dim isFindFactPrint As Boolean = False
    ''' <summary>
    ''' Only the first member has an explicit value, so the others count upward from it: _HTML = 1,
    ''' _PDF = 2, _OpenOffice = 3 and _printDocument = 4.
    ''' </summary>
    Public Enum printOutputModes
        _HTML = 1
        _PDF
        _OpenOffice
        _printDocument
    End Enum
    ''' <summary>
    ''' Until it is assigned, m_mode holds 0, which matches no printOutputModes member. A Select Case over
    ''' it falls through every named case until it is set.
    ''' </summary>
    Dim m_mode As printOutputModes
    ''' <summary>
    ''' Defaults to False. Code can use it to detect a print job that is already running.
    ''' </summary>
    Dim isPrinting As Boolean = False
    ''' <summary>
    ''' In VB, New Integer(3000) {} gives an upper bound of 3000, so the array has 3001 zero-filled
    ''' slots, indexed 0 to 3000. Index 3001 raises IndexOutOfRangeException.
    ''' </summary>
    Dim maxChars As Integer() = New Integer(3000) {}
    ''' <summary>
    ''' maxLines has the same 0 to 3000 bounds as maxChars, so the two can be indexed in parallel
    ''' with the same page or line number.
    ''' </summary>
    Dim maxLines As Integer() = New Integer(3000) {}

    ''' <summary>
    ''' The Font is set before the controls are built. Any Font that the control-building step
    ''' assigns to the form itself therefore overrides the message-box font, and child controls with
    ''' no font of their own inherit whichever font remains.
    ''' </summary>
    Public Sub New()
        Try
            Me.Font = SystemFonts.MessageBoxFont
            InitializeComponent()
        Catch ex As Exception
            ' ErrLog receives the exception message and an empty second argument, and its Boolean
            ' result chooses which box to show. Whichever branch runs, the End statement afterward
            ' terminates the application at once, so a failed construction never leaves a
            ' half-built window open.
            If ErrLog(ex.Message, "") Then
                ' When ErrLog returns True, the box is shown with empty text instead of the
                ' exception message.
                Module1.MsgBox("", MsgBoxStyle.OkOnly, String.Empty)
            Else
                ' When ErrLog returns False, the raw exception message is shown to the user before
                ' the application ends.
                Module1.MsgBox(ex.Message, MsgBoxStyle.OkOnly, String.Empty)
            End If
            End
        End Try
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method when only user code is being
    ''' debugged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no container-owned components were created, so the check
        ' prevents a NullReferenceException. It is disposed only on explicit disposal, not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, whether disposing is True or False, so the form's own
        ' window resources are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
