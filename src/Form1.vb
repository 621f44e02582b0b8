' Declares the main window's controls, timers, file dialogs, background worker and form-wide state
' on a Krypton-styled form. Settings and task data come from two INI readers whose paths are built
' from the executable's folder. A user32 SendMessage import with the system-command and
' monitor-power constants lets the form send monitor-power commands. A machine-wide performance
' counter is available for sampling total processor load.
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Xml.XPath
Imports System.CodeDom.Compiler
Imports System.Threading
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets these fields carry Handles clauses, so assigning a new control to one of
    ''' them moves its event handlers to the new instance.
    ''' </summary>
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnStop As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnStart As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may touch controls
    ''' directly but freeze the window while they run.
    ''' </summary>
    Friend WithEvents timPlán As System.Windows.Forms.Timer
    Friend WithEvents timNow As System.Windows.Forms.Timer
    Friend WithEvents chbObnovitOkno As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents timWakeup As System.Windows.Forms.Timer
    Friend WithEvents btnSave2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOpen1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnOpen2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbUloženéÚlohy As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge5 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge8 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge7 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge6 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge4 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge3 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so controls should be updated only from ProgressChanged
    ''' or RunWorkerCompleted, which return to the UI thread.
    ''' </summary>
    Friend WithEvents bgwUploader As System.ComponentModel.BackgroundWorker
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents panNeaktivováno As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonHeader3 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents lblErrorLog As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonBorderEdge9 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents chbtnMonitorV As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chbtnMonitorZ As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge10 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbCPU As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblProcento As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCpuDefault As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbCpuSec As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents tbCpuProc As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents lblCpuS As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCpuP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonSpecHeaderGroup5 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup

    ''' <summary>
    ''' The trailing backslash lets callers append a bare file name to this path.
    ''' </summary>
    Public apppath As String = My.Application.Info.DirectoryPath & "\"
    ''' <summary>
    ''' The path is tied to the executable's folder rather than the current working directory, so
    ''' the file is found however the program is started.
    ''' </summary>
    Public ini As New workIni.IniReader(My.Application.Info.DirectoryPath & "\set.ini")
    Public iniTask As New workIni.IniReader(My.Application.Info.DirectoryPath & "\Task.ini")
    Public pcverze As String = "6.3"

    Public actPointPage As String = "http://www.blueboard.cz/dcounter.php?hid=YOUR_COUNTER_ID&down=true&url=http://downloads.example/aktivace/GTO_63"
    Private ATWL As String = "gto63.html"
    Public oznaceniprogramu As String = "5563"
    Public netverze As String

    ''' <summary>
    ''' Starts as True, so the form counts as activated until code sets this to False.
    ''' </summary>
    Public aktivováno As Boolean = True
    ''' <summary>
    ''' Stays Nothing until a jump list is created and assigned.
    ''' </summary>
    Public MYjumplist As JumpList
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it do not fail before
    ''' an argument is stored.
    ''' </summary>
    Private CommandInputArg As String = ""


    ''' <summary>
    ''' The browser is built when the form is constructed, on the form's thread, which must be STA
    ''' for the WebBrowser control.
    ''' </summary>
    Public nwebbrowser As New WebBrowser
    Private setGraphicsEffects As Boolean = True

    Public InternCommand As String
    Private neaktivovanéZdržení As Integer = 60

    ''' <summary>
    ''' In Visual Basic, the number in parentheses is the upper bound, so this array holds 11 slots,
    ''' indexes 0 through 10.
    ''' </summary>
    Private AktivníÚloha(10) As String
    Private UploadHeslo As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the container throws.
        Try
            ' components is Nothing when the designer added nothing that needs a container, so the
            ' check avoids a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Hibernace"

    ''' <summary>
    ''' In Win32, -1 is the sentinel handle that places a window above all non-topmost windows in
    ''' z-order.
    ''' </summary>
    Const HWND_TOPMOST As Integer = -1

    ''' <summary>
    ''' WM_SYSCOMMAND with wParam SC_MONITORPOWER asks Windows to change display power. An lParam of
    ''' -1 turns the display on, 1 sets low power and 2 turns it off.
    ''' </summary>
    Private Const WM_SYSCOMMAND As UInt32 = &H112
    Private Const SC_MONITORPOWER As UInt32 = &HF170
    ''' <summary>
    ''' SetLastError keeps the Win32 error code for Marshal.GetLastWin32Error. Because the import is
    ''' declared as a Sub, the message result is discarded.
    ''' </summary>
    <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)>
    Private Shared Sub SendMessage(ByVal hWnd As Integer, ByVal msg As UInt32, ByVal wParam As UInt32, ByVal lparam As Integer)
    End Sub


#End Region

#Region "Procent CPU"

    ''' <summary>
    ''' The "_Total" instance sums all processors. Its first NextValue call returns 0, so a usable
    ''' percentage needs two samples taken some time apart.
    ''' </summary>
    Dim m_PerformanceCounter As New PerformanceCounter("Processor", "% Processor Time", "_Total")

#End Region

End Class
