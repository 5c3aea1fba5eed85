' Declares the main window's form class as a designer partial, together with the state each form
' instance keeps. The constructor builds the controls through InitializeComponent, and Dispose
' releases the designer's component container before the base form disposes itself. Besides the
' controls, the class holds the current server's nickname, address, port and password. It also
' holds counters, failure flags, two player roster arrays, log file names, text-file helpers,
' option flags and event handler delegates bound to its KickPlayer, SayToPlayer and team methods.
' Every field starts from a fixed default when the form is created.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers have already run by the time this body executes, so the delegates and
    ''' helper objects exist before any control is built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips the container when disposing is False, so the finalizer path touches
            ' no managed components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are declared WithEvents, assigning a control to the field attaches its Handles
    ''' clauses, and replacing it detaches them from the old control.
    ''' </summary>
    Friend WithEvents rbServerListIPAddress As System.Windows.Forms.RadioButton
    Friend WithEvents rbServerListNickName As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbGetStatusCvar As System.Windows.Forms.RadioButton
    Friend WithEvents rbGetStatusValue As System.Windows.Forms.RadioButton
    Friend WithEvents chkFilterAllGridData As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilterDisplayData As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilterGetStatusData As System.Windows.Forms.CheckBox
    Friend WithEvents chkPauseGetStatusGrid As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbLConsoleLog2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLConsoleLog1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLConsoleLog0 As System.Windows.Forms.RadioButton
    Friend WithEvents chkFilterRConsoleData As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilterLConsoleData As System.Windows.Forms.CheckBox
    Friend WithEvents AllBotsTimer As System.Windows.Forms.Timer
    Friend WithEvents chkAutoKickPHRG As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These read assembly attributes once, when the form instance is created.
    ''' </summary>
    Dim sProgramName As String = My.Application.Info.Title
    Dim sProgramVersion As String = String.Format("Version {0}", My.Application.Info.Version.ToString)
    Dim sMsgTitle = My.Application.Info.ProductName

    '==================================================================================================
    'Xonotic ONLY (for now)
    Dim iModCode = 0

    Dim sHostName As String = ""
    Dim sServerList As String = "ServerList.dat"

    ''' <summary>
    ''' The log paths are relative, so they resolve against the process's current working directory.
    ''' </summary>
    Dim sRConsoleLogFileName As String = "logs\RConsole.log"
    Dim sLConsoleLogFileName As String = "logs\LConsole.log"

    ''' <summary>
    ''' Each console and the server list gets its own clsTextFile instance, so none of them share
    ''' state.
    ''' </summary>
    Private jsLConsole As New clsTextFile
    Private jsRConsole As New clsTextFile

    Private jsServerList As New clsTextFile
    '==================================================================================================

    Dim sCurrentNickName As String = ""
    Dim sCurrentAddress As String = ""
    Dim iCurrentPort As Integer = 0
    Dim sCurrentPassword As String = ""

    Dim iTick As Integer = 0
    Dim iTOCount As Integer = 0

    Dim sPing As String = ""

    Dim iPlayerCount As Integer = 0
    Dim bFailed As Boolean = False
    Dim iFailedMax As Integer = 3
    Dim bBadPassword As Boolean = False
    Dim bDoNotUsePassword As Boolean = False

    Dim bAutoGetStatusFailed As Boolean = False

    Dim sUDPResponse As String = ""
    Dim iUDPPing As Integer = 0
    Dim iUDPErrorCode As Integer = 0

    ''' <summary>
    ''' In VB the 32 is an upper bound, giving 33 slots indexed 0 through 32, and the RAW array
    ''' matches it.
    ''' </summary>
    Dim sPlayerRooster(32) As String
    Dim sPlayerRoosterRAW(32) As String

    'Kick/Team/Say Player Variables
    Dim evntKickPlayer As New EventHandler(AddressOf KickPlayer)
    ''' <summary>
    ''' Each delegate is created once per form, so the same instance is reused wherever it is
    ''' attached.
    ''' </summary>
    Dim evntSayToPlayer As New EventHandler(AddressOf SayToPlayer)
    Dim evntTeamPlay As New EventHandler(AddressOf TeamPlay)
    Dim evntTeamBlue As New EventHandler(AddressOf TeamBlue)
    Dim evntTeamRed As New EventHandler(AddressOf TeamRed)
    Dim evntTeamSpec As New EventHandler(AddressOf TeamSpec)

    'LogFile Variables
    Dim iRConsoleLogFile As Integer = 0
    Dim iLConsoleLogFile As Integer = 0

    'Even more options
    Dim bPauseAutoTimer As Boolean = False
    Dim bFilterServerInfoArea As Boolean = False
    Dim bPauseGetStatusGridUpdate As Boolean = False
    Dim bFilterGetStatusGridData As Boolean = False
    Dim bPauseStatusGridUpdate As Boolean = False
    Dim bFilterStatusGridData As Boolean = False
    Dim bFilterRConsoleData As Boolean = False
    Dim bFilterLConsoleData As Boolean = False
    Dim bDialogBoxAfterRightClick As Boolean = False

    'NeXuiZ warning function
    Dim bIsFM3Av2 As Boolean = False

    'PHRG
    Dim bPlayerIsAHeart As Boolean = False

    'Admin Ratio
    Dim bIsAllBots As Boolean = False
    Dim iAllBotsTimer As Integer = 900000

    'Auto kick PHRG
    Dim bAutoKickPHRG As Boolean = False
    Dim min_botplayers As Integer = 0

End Class
