' Declares the application's main window and its entry point, which starts the form and runs it
' until it is closed. Fields group the on-screen controls by source slots one to eight and
' destination slots one and two. Form-level variables hold paths, counters and flags that the
' form's handlers share. Constants and a declaration from shell32 prepare copy, move, delete and
' rename calls to the Windows shell.
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Threading
Imports JRO


Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button_ReinstallServer As System.Windows.Forms.Button
    Friend WithEvents Label_Log As System.Windows.Forms.Label
    Friend WithEvents Label_LoadError As System.Windows.Forms.Label
    ''' <summary>
    ''' Each source slot and each destination slot gets an ON check box here, and a second check box
    ''' further down.
    ''' </summary>
    Friend WithEvents CheckBox_Source8ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source7ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source6ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source5ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source4ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source3ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source2ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source1ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Destination2ON As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Destination1ON As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Test As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Source8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Source1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Destination2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Destination1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Holds the components the designer creates. Dispose releases them only when it is not
    ''' Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button_Backup As System.Windows.Forms.Button
    Friend WithEvents Button_Save As System.Windows.Forms.Button
    Friend WithEvents Button_Load As System.Windows.Forms.Button
    Friend WithEvents Button_Source8 As System.Windows.Forms.Button
    Friend WithEvents Button_Source7 As System.Windows.Forms.Button
    Friend WithEvents Button_Source6 As System.Windows.Forms.Button
    Friend WithEvents Button_Source5 As System.Windows.Forms.Button
    Friend WithEvents Button_Source4 As System.Windows.Forms.Button
    Friend WithEvents Button_Source3 As System.Windows.Forms.Button
    Friend WithEvents Button_Source2 As System.Windows.Forms.Button
    Friend WithEvents Button_Source1 As System.Windows.Forms.Button
    Friend WithEvents Button_Destination2 As System.Windows.Forms.Button
    Friend WithEvents Button_Destination1 As System.Windows.Forms.Button
    Friend WithEvents TextBox_Source8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Source7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Source6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Source5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Source4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Source3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Source2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Source1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Destination2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Source8 As System.Windows.Forms.Label
    Friend WithEvents Label_Source7 As System.Windows.Forms.Label

    ''' <summary>
    ''' These control fields stay Nothing until InitializeComponent runs, so it has to come before
    ''' any code that touches a control.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs last so the base form tears down its window after this form's own components are
        ' gone.
        MyBase.Dispose(disposing)
    End Sub
#End Region

#Region "Class Variables"
    Dim NewInOutBox As New InOutBox
    Dim AdminPassword As String = "CHANGE_ME"
    Dim TempStr As String
    Dim ImagePath As String
    Dim Xxint As Integer
    Dim OpenCloseDB As New OpenCloseDB
    Dim PCName As String
    ''' <summary>
    ''' Starts False on every new form instance.
    ''' </summary>
    Dim DataChangeFlag As Boolean = False
    Dim RegDatabase As String
    Dim Licence As Integer
    Dim Users As Integer
    Dim FreeUsers As Integer
    Dim SpecialFlag As Boolean
    Dim PasswordCount As Integer = 0
    ''' <summary>
    ''' Field initializers run inside New before InitializeComponent, so this value is fixed once
    ''' per form.
    ''' </summary>
    Dim SysPath As String = Application.StartupPath
    Dim StopK As Boolean = False
    Dim PathDB As String
    ' declare move/copy/delete based on FO_ contsants
    Const FO_COPY As Short = &H2
    Const FO_DELETE As Short = &H3
    Const FO_MOVE As Short = &H1
    Const FO_RENAME As Short = &H4
    ' some flags to control details of the operation based on FOF_ constants
    Const FOF_ALLOWUNDO As Short = &H40
    Const FOF_SILENT As Short = &H4
    Const FOF_NOCONFIRMATION As Short = &H10
    Const FOF_RENAMEONCOLLISION As Short = &H8
    Const FOF_NOCONFIRMMKDIR As Short = &H200
    ''' <summary>
    ''' Written in decimal. The same bit is &amp;H80.
    ''' </summary>
    Const FOF_FILESONLY As Short = 128

    ''' <summary>
    ''' The ANSI entry point is used, so paths are passed as ANSI strings. ByRef hands the API the
    ''' structure's address, and a zero return means success.
    ''' </summary>
    Private Declare Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer
#End Region

    ''' <summary>
    ''' Windows Forms and the shell dialogs need a single-threaded apartment, so without this
    ''' attribute FolderBrowserDialog can fail.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Blocks and pumps messages until this form closes. Main then returns and the process
        ' ends.
        Application.Run(New Form_MainForm)
    End Sub

End Class
