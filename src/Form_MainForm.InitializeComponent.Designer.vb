Option Strict Off
Option Explicit On
Partial Public Class Form_MainForm
	Inherits System.Windows.Forms.Form
	
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form_MainForm))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Button_ReinstallServer = New System.Windows.Forms.Button
        Me.Label_LoadError = New System.Windows.Forms.Label
        Me.Button_Log = New System.Windows.Forms.Button
        Me.TextBox_Log = New System.Windows.Forms.TextBox
        Me.Label_Log = New System.Windows.Forms.Label
        Me.CheckBox_Source8ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source7ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source6ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source5ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source4ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source3ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source2ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source1ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Destination2ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Destination1ON = New System.Windows.Forms.CheckBox
        Me.Button_Test = New System.Windows.Forms.Button
        Me.CheckBox_Source8 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source7 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source6 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source5 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source4 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source3 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source2 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source1 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Destination2 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Destination1 = New System.Windows.Forms.CheckBox
        Me.Button_Backup = New System.Windows.Forms.Button
        Me.Button_Save = New System.Windows.Forms.Button
        Me.Button_Load = New System.Windows.Forms.Button
        Me.Button_Source8 = New System.Windows.Forms.Button
        Me.Button_Source7 = New System.Windows.Forms.Button
        Me.Button_Source6 = New System.Windows.Forms.Button
        Me.Button_Source5 = New System.Windows.Forms.Button
        Me.Button_Source4 = New System.Windows.Forms.Button
        Me.Button_Source3 = New System.Windows.Forms.Button
        Me.Button_Source2 = New System.Windows.Forms.Button
        Me.Button_Source1 = New System.Windows.Forms.Button
        Me.Button_Destination2 = New System.Windows.Forms.Button
        Me.Button_Destination1 = New System.Windows.Forms.Button
        Me.TextBox_Source8 = New System.Windows.Forms.TextBox
        Me.TextBox_Source7 = New System.Windows.Forms.TextBox
        Me.TextBox_Source6 = New System.Windows.Forms.TextBox
        Me.TextBox_Source5 = New System.Windows.Forms.TextBox
        Me.TextBox_Source4 = New System.Windows.Forms.TextBox
        Me.TextBox_Source3 = New System.Windows.Forms.TextBox
        Me.TextBox_Source2 = New System.Windows.Forms.TextBox
        Me.TextBox_Source1 = New System.Windows.Forms.TextBox
        Me.TextBox_Destination2 = New System.Windows.Forms.TextBox
        Me.Label_Source8 = New System.Windows.Forms.Label
        Me.Label_Source7 = New System.Windows.Forms.Label
        Me.Label_Source6 = New System.Windows.Forms.Label
        Me.Label_Source5 = New System.Windows.Forms.Label
        Me.Label_Source4 = New System.Windows.Forms.Label
        Me.Label_Source3 = New System.Windows.Forms.Label
        Me.Label_Source2 = New System.Windows.Forms.Label
        Me.Label_Source1 = New System.Windows.Forms.Label
        Me.Label_Destination2 = New System.Windows.Forms.Label
        Me.Label_Destination1 = New System.Windows.Forms.Label
        Me.CheckBox_Source9ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source9 = New System.Windows.Forms.CheckBox
        Me.Button_Source9 = New System.Windows.Forms.Button
        Me.TextBox_Source9 = New System.Windows.Forms.TextBox
        Me.Label_Source9 = New System.Windows.Forms.Label
        Me.Button_Source14 = New System.Windows.Forms.Button
        Me.TextBox_Source14 = New System.Windows.Forms.TextBox
        Me.Label_Source14 = New System.Windows.Forms.Label
        Me.CheckBox_Source14ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source13ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source12ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source10ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source11ON = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source13 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source12 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source10 = New System.Windows.Forms.CheckBox
        Me.CheckBox_Source11 = New System.Windows.Forms.CheckBox
        Me.Button_Source13 = New System.Windows.Forms.Button
        Me.Button_Source12 = New System.Windows.Forms.Button
        Me.Button_Source11 = New System.Windows.Forms.Button
        Me.Button_Source10 = New System.Windows.Forms.Button
        Me.TextBox_Source13 = New System.Windows.Forms.TextBox
        Me.TextBox_Source12 = New System.Windows.Forms.TextBox
        Me.TextBox_Source11 = New System.Windows.Forms.TextBox
        Me.TextBox_Source10 = New System.Windows.Forms.TextBox
        Me.Label_Source13 = New System.Windows.Forms.Label
        Me.Label_Source12 = New System.Windows.Forms.Label
        Me.Label_Source11 = New System.Windows.Forms.Label
        Me.Label_Source10 = New System.Windows.Forms.Label
        Me.Label_Big = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label_LastBackup = New System.Windows.Forms.Label
        Me.Button_ResetSpecial = New System.Windows.Forms.Button
        Me.Button_ServerAdmin = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label_RemoveBackupList = New System.Windows.Forms.Label
        Me.Label_Users = New System.Windows.Forms.Label
        Me.Label_Licence = New System.Windows.Forms.Label
        Me.Button_CloseBox = New System.Windows.Forms.Button
        Me.Label_Blocking = New System.Windows.Forms.Label
        Me.Label_DemoMode = New System.Windows.Forms.Label
        Me.Button_Exit = New System.Windows.Forms.Button
        Me.Button_Licences = New System.Windows.Forms.Button
        Me.CheckBox_ShutDown = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBox_lock = New System.Windows.Forms.CheckBox
        Me.CheckBox_UnlockLog = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label_LogT = New System.Windows.Forms.Label
        Me.Label_Destination1T = New System.Windows.Forms.Label
        Me.Label_Destination2T = New System.Windows.Forms.Label
        Me.Label_Source1T = New System.Windows.Forms.Label
        Me.Label_Source2T = New System.Windows.Forms.Label
        Me.Label_Source3T = New System.Windows.Forms.Label
        Me.Label_Source4T = New System.Windows.Forms.Label
        Me.Label_Source5T = New System.Windows.Forms.Label
        Me.Label_Source6T = New System.Windows.Forms.Label
        Me.Label_Source7T = New System.Windows.Forms.Label
        Me.Label_Source10T = New System.Windows.Forms.Label
        Me.Label_Source8T = New System.Windows.Forms.Label
        Me.Label_Source9T = New System.Windows.Forms.Label
        Me.Label_Source14T = New System.Windows.Forms.Label
        Me.Label_Source13T = New System.Windows.Forms.Label
        Me.Label_Source12T = New System.Windows.Forms.Label
        Me.Label_Source11T = New System.Windows.Forms.Label
        Me.TextBox_Destination1 = New System.Windows.Forms.TextBox
        Me.Label_Destination1Date = New System.Windows.Forms.Label
        Me.Label_Source11Date = New System.Windows.Forms.Label
        Me.Label_Source1Date = New System.Windows.Forms.Label
        Me.Label_Destination2Date = New System.Windows.Forms.Label
        Me.Label_Source2Date = New System.Windows.Forms.Label
        Me.Label_Source3Date = New System.Windows.Forms.Label
        Me.Label_Source4Date = New System.Windows.Forms.Label
        Me.Label_Source8Date = New System.Windows.Forms.Label
        Me.Label_Source6Date = New System.Windows.Forms.Label
        Me.Label_Source5Date = New System.Windows.Forms.Label
        Me.Label_Source10Date = New System.Windows.Forms.Label
        Me.Label_Source9Date = New System.Windows.Forms.Label
        Me.Label_Source7Date = New System.Windows.Forms.Label
        Me.Label_Source12Date = New System.Windows.Forms.Label
        Me.Label_Source13Date = New System.Windows.Forms.Label
        Me.Label_Source14Date = New System.Windows.Forms.Label
        Me.CheckBox_Source14 = New System.Windows.Forms.CheckBox
        Me.Label_SelFound = New System.Windows.Forms.Label
        Me.Label_Heading = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Button_ReinstallServer
        '
        Me.Button_ReinstallServer.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ReinstallServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ReinstallServer.Location = New System.Drawing.Point(264, 488)
        Me.Button_ReinstallServer.Name = "Button_ReinstallServer"
        Me.Button_ReinstallServer.Size = New System.Drawing.Size(128, 32)
        Me.Button_ReinstallServer.TabIndex = 0
        Me.Button_ReinstallServer.Text = "Install Server"
        Me.Button_ReinstallServer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_ReinstallServer, "Install Server Log File - Only Do This Once Browsing To The Server Location, All " & _
                "Other PCs Must Be Able To Network To This Location!")
        '
        'Label_LoadError
        '
        Me.Label_LoadError.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label_LoadError.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LoadError.ForeColor = System.Drawing.Color.Crimson
        Me.Label_LoadError.Location = New System.Drawing.Point(0, 64)
        Me.Label_LoadError.Name = "Label_LoadError"
        Me.Label_LoadError.Size = New System.Drawing.Size(768, 488)
        Me.Label_LoadError.TabIndex = 295
        Me.Label_LoadError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Log
        '
        Me.Button_Log.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Log.Location = New System.Drawing.Point(592, 38)
        Me.Button_Log.Name = "Button_Log"
        Me.Button_Log.Size = New System.Drawing.Size(24, 22)
        Me.Button_Log.TabIndex = 143
        Me.Button_Log.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Button_Log, "Click Here To Browse To The Server Log File")
        '
        'TextBox_Log
        '
        Me.TextBox_Log.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_Log.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Log.ForeColor = System.Drawing.Color.Peru
        Me.TextBox_Log.Location = New System.Drawing.Point(151, 38)
        Me.TextBox_Log.Name = "TextBox_Log"
        Me.TextBox_Log.Size = New System.Drawing.Size(464, 22)
        Me.TextBox_Log.TabIndex = 142
        Me.TextBox_Log.Text = ""
        Me.ToolTip1.SetToolTip(Me.TextBox_Log, "If You Cannot Browse To Log File Location, Enter In Here Then DOUBLE CLICK")
        '
        'Label_Log
        '
        Me.Label_Log.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Log.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Log.ForeColor = System.Drawing.Color.Peru
        Me.Label_Log.Location = New System.Drawing.Point(48, 38)
        Me.Label_Log.Name = "Label_Log"
        Me.Label_Log.Size = New System.Drawing.Size(104, 22)
        Me.Label_Log.TabIndex = 141
        Me.Label_Log.Text = "Log File"
        Me.Label_Log.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox_Source8ON
        '
        Me.CheckBox_Source8ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source8ON.Location = New System.Drawing.Point(8, 258)
        Me.CheckBox_Source8ON.Name = "CheckBox_Source8ON"
        Me.CheckBox_Source8ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source8ON.TabIndex = 139
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source8ON, "Tick To Copy From This Source")
        '
        'CheckBox_Source7ON
        '
        Me.CheckBox_Source7ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source7ON.Location = New System.Drawing.Point(8, 236)
        Me.CheckBox_Source7ON.Name = "CheckBox_Source7ON"
        Me.CheckBox_Source7ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source7ON.TabIndex = 138
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source7ON, "Tick To Copy From This Source")
        '
        'CheckBox_Source6ON
        '
        Me.CheckBox_Source6ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source6ON.Location = New System.Drawing.Point(8, 214)
        Me.CheckBox_Source6ON.Name = "CheckBox_Source6ON"
        Me.CheckBox_Source6ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source6ON.TabIndex = 137
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source6ON, "Tick To Copy From This Source")
        '
        'CheckBox_Source5ON
        '
        Me.CheckBox_Source5ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source5ON.Location = New System.Drawing.Point(8, 192)
        Me.CheckBox_Source5ON.Name = "CheckBox_Source5ON"
        Me.CheckBox_Source5ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source5ON.TabIndex = 136
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source5ON, "Tick To Copy From This Source")
        '
        'CheckBox_Source4ON
        '
        Me.CheckBox_Source4ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source4ON.Location = New System.Drawing.Point(8, 170)
        Me.CheckBox_Source4ON.Name = "CheckBox_Source4ON"
        Me.CheckBox_Source4ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source4ON.TabIndex = 135
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source4ON, "Tick To Copy From This Source")
        '
        'CheckBox_Source3ON
        '
        Me.CheckBox_Source3ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source3ON.Location = New System.Drawing.Point(8, 148)
        Me.CheckBox_Source3ON.Name = "CheckBox_Source3ON"
        Me.CheckBox_Source3ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source3ON.TabIndex = 134
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source3ON, "Tick To Copy From This Source")
        '
        'CheckBox_Source2ON
        '
        Me.CheckBox_Source2ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source2ON.Location = New System.Drawing.Point(8, 126)
        Me.CheckBox_Source2ON.Name = "CheckBox_Source2ON"
        Me.CheckBox_Source2ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source2ON.TabIndex = 133
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source2ON, "Tick To Copy From This Source")
        '
        'CheckBox_Source1ON
        '
        Me.CheckBox_Source1ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source1ON.Location = New System.Drawing.Point(8, 104)
        Me.CheckBox_Source1ON.Name = "CheckBox_Source1ON"
        Me.CheckBox_Source1ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source1ON.TabIndex = 132
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source1ON, "Tick To Copy From This Source")
        '
        'CheckBox_Destination2ON
        '
        Me.CheckBox_Destination2ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Destination2ON.Location = New System.Drawing.Point(8, 82)
        Me.CheckBox_Destination2ON.Name = "CheckBox_Destination2ON"
        Me.CheckBox_Destination2ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Destination2ON.TabIndex = 131
        Me.ToolTip1.SetToolTip(Me.CheckBox_Destination2ON, "Tick To Backup To This Destination")
        '
        'CheckBox_Destination1ON
        '
        Me.CheckBox_Destination1ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Destination1ON.Location = New System.Drawing.Point(8, 60)
        Me.CheckBox_Destination1ON.Name = "CheckBox_Destination1ON"
        Me.CheckBox_Destination1ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Destination1ON.TabIndex = 130
        Me.ToolTip1.SetToolTip(Me.CheckBox_Destination1ON, "Tick To Backup To This Destination")
        '
        'Button_Test
        '
        Me.Button_Test.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Test.Location = New System.Drawing.Point(136, 520)
        Me.Button_Test.Name = "Button_Test"
        Me.Button_Test.Size = New System.Drawing.Size(128, 32)
        Me.Button_Test.TabIndex = 117
        Me.Button_Test.Text = "Test Folders"
        Me.Button_Test.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_Test, "Test If Folders And Folder Paths Are Valid - If Not Then Server May Not Be Avail" & _
                "able")
        '
        'CheckBox_Source8
        '
        Me.CheckBox_Source8.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source8.Enabled = False
        Me.CheckBox_Source8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source8.Location = New System.Drawing.Point(24, 258)
        Me.CheckBox_Source8.Name = "CheckBox_Source8"
        Me.CheckBox_Source8.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source8.TabIndex = 116
        '
        'CheckBox_Source7
        '
        Me.CheckBox_Source7.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source7.Enabled = False
        Me.CheckBox_Source7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source7.Location = New System.Drawing.Point(24, 236)
        Me.CheckBox_Source7.Name = "CheckBox_Source7"
        Me.CheckBox_Source7.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source7.TabIndex = 115
        '
        'CheckBox_Source6
        '
        Me.CheckBox_Source6.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source6.Enabled = False
        Me.CheckBox_Source6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source6.Location = New System.Drawing.Point(24, 214)
        Me.CheckBox_Source6.Name = "CheckBox_Source6"
        Me.CheckBox_Source6.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source6.TabIndex = 114
        '
        'CheckBox_Source5
        '
        Me.CheckBox_Source5.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source5.Enabled = False
        Me.CheckBox_Source5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source5.Location = New System.Drawing.Point(24, 192)
        Me.CheckBox_Source5.Name = "CheckBox_Source5"
        Me.CheckBox_Source5.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source5.TabIndex = 113
        '
        'CheckBox_Source4
        '
        Me.CheckBox_Source4.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source4.Enabled = False
        Me.CheckBox_Source4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source4.Location = New System.Drawing.Point(24, 170)
        Me.CheckBox_Source4.Name = "CheckBox_Source4"
        Me.CheckBox_Source4.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source4.TabIndex = 112
        '
        'CheckBox_Source3
        '
        Me.CheckBox_Source3.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source3.Enabled = False
        Me.CheckBox_Source3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source3.Location = New System.Drawing.Point(24, 148)
        Me.CheckBox_Source3.Name = "CheckBox_Source3"
        Me.CheckBox_Source3.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source3.TabIndex = 111
        '
        'CheckBox_Source2
        '
        Me.CheckBox_Source2.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source2.Enabled = False
        Me.CheckBox_Source2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source2.Location = New System.Drawing.Point(24, 126)
        Me.CheckBox_Source2.Name = "CheckBox_Source2"
        Me.CheckBox_Source2.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source2.TabIndex = 110
        '
        'CheckBox_Source1
        '
        Me.CheckBox_Source1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source1.Enabled = False
        Me.CheckBox_Source1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source1.Location = New System.Drawing.Point(24, 104)
        Me.CheckBox_Source1.Name = "CheckBox_Source1"
        Me.CheckBox_Source1.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source1.TabIndex = 109
        '
        'CheckBox_Destination2
        '
        Me.CheckBox_Destination2.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Destination2.Enabled = False
        Me.CheckBox_Destination2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Destination2.Location = New System.Drawing.Point(24, 82)
        Me.CheckBox_Destination2.Name = "CheckBox_Destination2"
        Me.CheckBox_Destination2.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Destination2.TabIndex = 108
        '
        'CheckBox_Destination1
        '
        Me.CheckBox_Destination1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Destination1.Enabled = False
        Me.CheckBox_Destination1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Destination1.Location = New System.Drawing.Point(24, 60)
        Me.CheckBox_Destination1.Name = "CheckBox_Destination1"
        Me.CheckBox_Destination1.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Destination1.TabIndex = 107
        '
        'Button_Backup
        '
        Me.Button_Backup.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Backup.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Backup.Location = New System.Drawing.Point(8, 456)
        Me.Button_Backup.Name = "Button_Backup"
        Me.Button_Backup.Size = New System.Drawing.Size(128, 96)
        Me.Button_Backup.TabIndex = 106
        Me.Button_Backup.Text = "Backup"
        Me.ToolTip1.SetToolTip(Me.Button_Backup, "Last Backup Date/Time Is Shown By Loading Setup")
        '
        'Button_Save
        '
        Me.Button_Save.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Save.Location = New System.Drawing.Point(136, 488)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Size = New System.Drawing.Size(128, 32)
        Me.Button_Save.TabIndex = 105
        Me.Button_Save.Text = "Save Setup"
        Me.Button_Save.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_Save, "Save Current Settings To Log File")
        '
        'Button_Load
        '
        Me.Button_Load.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Load.Location = New System.Drawing.Point(136, 456)
        Me.Button_Load.Name = "Button_Load"
        Me.Button_Load.Size = New System.Drawing.Size(128, 32)
        Me.Button_Load.TabIndex = 104
        Me.Button_Load.Text = "Load Setup"
        Me.Button_Load.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_Load, "Load Previously Saved Settings From Log File")
        '
        'Button_Source8
        '
        Me.Button_Source8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source8.Location = New System.Drawing.Point(592, 258)
        Me.Button_Source8.Name = "Button_Source8"
        Me.Button_Source8.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source8.TabIndex = 103
        Me.Button_Source8.Text = "?"
        '
        'Button_Source7
        '
        Me.Button_Source7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source7.Location = New System.Drawing.Point(592, 236)
        Me.Button_Source7.Name = "Button_Source7"
        Me.Button_Source7.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source7.TabIndex = 102
        Me.Button_Source7.Text = "?"
        '
        'Button_Source6
        '
        Me.Button_Source6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source6.Location = New System.Drawing.Point(592, 214)
        Me.Button_Source6.Name = "Button_Source6"
        Me.Button_Source6.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source6.TabIndex = 101
        Me.Button_Source6.Text = "?"
        '
        'Button_Source5
        '
        Me.Button_Source5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source5.Location = New System.Drawing.Point(592, 192)
        Me.Button_Source5.Name = "Button_Source5"
        Me.Button_Source5.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source5.TabIndex = 100
        Me.Button_Source5.Text = "?"
        '
        'Button_Source4
        '
        Me.Button_Source4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source4.Location = New System.Drawing.Point(592, 170)
        Me.Button_Source4.Name = "Button_Source4"
        Me.Button_Source4.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source4.TabIndex = 99
        Me.Button_Source4.Text = "?"
        '
        'Button_Source3
        '
        Me.Button_Source3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source3.Location = New System.Drawing.Point(592, 148)
        Me.Button_Source3.Name = "Button_Source3"
        Me.Button_Source3.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source3.TabIndex = 98
        Me.Button_Source3.Text = "?"
        '
        'Button_Source2
        '
        Me.Button_Source2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source2.Location = New System.Drawing.Point(592, 126)
        Me.Button_Source2.Name = "Button_Source2"
        Me.Button_Source2.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source2.TabIndex = 97
        Me.Button_Source2.Text = "?"
        '
        'Button_Source1
        '
        Me.Button_Source1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source1.Location = New System.Drawing.Point(592, 104)
        Me.Button_Source1.Name = "Button_Source1"
        Me.Button_Source1.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source1.TabIndex = 96
        Me.Button_Source1.Text = "?"
        '
        'Button_Destination2
        '
        Me.Button_Destination2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Destination2.Location = New System.Drawing.Point(592, 82)
        Me.Button_Destination2.Name = "Button_Destination2"
        Me.Button_Destination2.Size = New System.Drawing.Size(24, 22)
        Me.Button_Destination2.TabIndex = 95
        Me.Button_Destination2.Text = "?"
        '
        'Button_Destination1
        '
        Me.Button_Destination1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Destination1.Location = New System.Drawing.Point(592, 60)
        Me.Button_Destination1.Name = "Button_Destination1"
        Me.Button_Destination1.Size = New System.Drawing.Size(24, 22)
        Me.Button_Destination1.TabIndex = 94
        Me.Button_Destination1.Text = "?"
        '
        'TextBox_Source8
        '
        Me.TextBox_Source8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source8.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source8.Location = New System.Drawing.Point(152, 258)
        Me.TextBox_Source8.Name = "TextBox_Source8"
        Me.TextBox_Source8.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source8.TabIndex = 93
        Me.TextBox_Source8.Text = ""
        '
        'TextBox_Source7
        '
        Me.TextBox_Source7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source7.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source7.Location = New System.Drawing.Point(152, 236)
        Me.TextBox_Source7.Name = "TextBox_Source7"
        Me.TextBox_Source7.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source7.TabIndex = 92
        Me.TextBox_Source7.Text = ""
        '
        'TextBox_Source6
        '
        Me.TextBox_Source6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source6.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source6.Location = New System.Drawing.Point(152, 214)
        Me.TextBox_Source6.Name = "TextBox_Source6"
        Me.TextBox_Source6.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source6.TabIndex = 91
        Me.TextBox_Source6.Text = ""
        '
        'TextBox_Source5
        '
        Me.TextBox_Source5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source5.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source5.Location = New System.Drawing.Point(152, 192)
        Me.TextBox_Source5.Name = "TextBox_Source5"
        Me.TextBox_Source5.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source5.TabIndex = 90
        Me.TextBox_Source5.Text = ""
        '
        'TextBox_Source4
        '
        Me.TextBox_Source4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source4.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source4.Location = New System.Drawing.Point(152, 170)
        Me.TextBox_Source4.Name = "TextBox_Source4"
        Me.TextBox_Source4.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source4.TabIndex = 89
        Me.TextBox_Source4.Text = ""
        '
        'TextBox_Source3
        '
        Me.TextBox_Source3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source3.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source3.Location = New System.Drawing.Point(152, 148)
        Me.TextBox_Source3.Name = "TextBox_Source3"
        Me.TextBox_Source3.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source3.TabIndex = 88
        Me.TextBox_Source3.Text = ""
        '
        'TextBox_Source2
        '
        Me.TextBox_Source2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source2.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source2.Location = New System.Drawing.Point(152, 126)
        Me.TextBox_Source2.Name = "TextBox_Source2"
        Me.TextBox_Source2.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source2.TabIndex = 87
        Me.TextBox_Source2.Text = ""
        '
        'TextBox_Source1
        '
        Me.TextBox_Source1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source1.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source1.Location = New System.Drawing.Point(152, 104)
        Me.TextBox_Source1.Name = "TextBox_Source1"
        Me.TextBox_Source1.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source1.TabIndex = 86
        Me.TextBox_Source1.Text = ""
        '
        'TextBox_Destination2
        '
        Me.TextBox_Destination2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Destination2.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_Destination2.Location = New System.Drawing.Point(151, 82)
        Me.TextBox_Destination2.Name = "TextBox_Destination2"
        Me.TextBox_Destination2.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Destination2.TabIndex = 85
        Me.TextBox_Destination2.Text = ""
        '
        'Label_Source8
        '
        Me.Label_Source8.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source8.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source8.Location = New System.Drawing.Point(48, 258)
        Me.Label_Source8.Name = "Label_Source8"
        Me.Label_Source8.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source8.TabIndex = 83
        Me.Label_Source8.Text = "Source 8"
        Me.Label_Source8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source7
        '
        Me.Label_Source7.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source7.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source7.Location = New System.Drawing.Point(48, 236)
        Me.Label_Source7.Name = "Label_Source7"
        Me.Label_Source7.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source7.TabIndex = 82
        Me.Label_Source7.Text = "Source 7"
        Me.Label_Source7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source6
        '
        Me.Label_Source6.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source6.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source6.Location = New System.Drawing.Point(48, 214)
        Me.Label_Source6.Name = "Label_Source6"
        Me.Label_Source6.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source6.TabIndex = 81
        Me.Label_Source6.Text = "Source 6"
        Me.Label_Source6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source5
        '
        Me.Label_Source5.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source5.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source5.Location = New System.Drawing.Point(48, 192)
        Me.Label_Source5.Name = "Label_Source5"
        Me.Label_Source5.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source5.TabIndex = 80
        Me.Label_Source5.Text = "Source 5"
        Me.Label_Source5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source4
        '
        Me.Label_Source4.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source4.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source4.Location = New System.Drawing.Point(48, 170)
        Me.Label_Source4.Name = "Label_Source4"
        Me.Label_Source4.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source4.TabIndex = 79
        Me.Label_Source4.Text = "Source 4"
        Me.Label_Source4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source3
        '
        Me.Label_Source3.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source3.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source3.Location = New System.Drawing.Point(48, 148)
        Me.Label_Source3.Name = "Label_Source3"
        Me.Label_Source3.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source3.TabIndex = 78
        Me.Label_Source3.Text = "Source 3"
        Me.Label_Source3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source2
        '
        Me.Label_Source2.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source2.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source2.Location = New System.Drawing.Point(48, 126)
        Me.Label_Source2.Name = "Label_Source2"
        Me.Label_Source2.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source2.TabIndex = 77
        Me.Label_Source2.Text = "Source 2"
        Me.Label_Source2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source1
        '
        Me.Label_Source1.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source1.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source1.Location = New System.Drawing.Point(48, 104)
        Me.Label_Source1.Name = "Label_Source1"
        Me.Label_Source1.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source1.TabIndex = 76
        Me.Label_Source1.Text = "Source 1"
        Me.Label_Source1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Destination2
        '
        Me.Label_Destination2.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Destination2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Destination2.ForeColor = System.Drawing.Color.Blue
        Me.Label_Destination2.Location = New System.Drawing.Point(48, 82)
        Me.Label_Destination2.Name = "Label_Destination2"
        Me.Label_Destination2.Size = New System.Drawing.Size(104, 22)
        Me.Label_Destination2.TabIndex = 75
        Me.Label_Destination2.Text = "Destination 2"
        Me.Label_Destination2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Destination1
        '
        Me.Label_Destination1.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Destination1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Destination1.ForeColor = System.Drawing.Color.Blue
        Me.Label_Destination1.Location = New System.Drawing.Point(48, 60)
        Me.Label_Destination1.Name = "Label_Destination1"
        Me.Label_Destination1.Size = New System.Drawing.Size(104, 22)
        Me.Label_Destination1.TabIndex = 74
        Me.Label_Destination1.Text = "Destination 1"
        Me.Label_Destination1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox_Source9ON
        '
        Me.CheckBox_Source9ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source9ON.Location = New System.Drawing.Point(8, 280)
        Me.CheckBox_Source9ON.Name = "CheckBox_Source9ON"
        Me.CheckBox_Source9ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source9ON.TabIndex = 149
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source9ON, "Tick To Copy From This Source")
        '
        'CheckBox_Source9
        '
        Me.CheckBox_Source9.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source9.Enabled = False
        Me.CheckBox_Source9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source9.Location = New System.Drawing.Point(24, 280)
        Me.CheckBox_Source9.Name = "CheckBox_Source9"
        Me.CheckBox_Source9.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source9.TabIndex = 148
        '
        'Button_Source9
        '
        Me.Button_Source9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source9.Location = New System.Drawing.Point(592, 280)
        Me.Button_Source9.Name = "Button_Source9"
        Me.Button_Source9.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source9.TabIndex = 147
        Me.Button_Source9.Text = "?"
        '
        'TextBox_Source9
        '
        Me.TextBox_Source9.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source9.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source9.Location = New System.Drawing.Point(152, 280)
        Me.TextBox_Source9.Name = "TextBox_Source9"
        Me.TextBox_Source9.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source9.TabIndex = 146
        Me.TextBox_Source9.Text = ""
        '
        'Label_Source9
        '
        Me.Label_Source9.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source9.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source9.Location = New System.Drawing.Point(48, 280)
        Me.Label_Source9.Name = "Label_Source9"
        Me.Label_Source9.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source9.TabIndex = 145
        Me.Label_Source9.Text = "Source 9"
        Me.Label_Source9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Source14
        '
        Me.Button_Source14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source14.Location = New System.Drawing.Point(592, 390)
        Me.Button_Source14.Name = "Button_Source14"
        Me.Button_Source14.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source14.TabIndex = 203
        Me.Button_Source14.Text = "?"
        '
        'TextBox_Source14
        '
        Me.TextBox_Source14.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source14.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source14.Location = New System.Drawing.Point(152, 390)
        Me.TextBox_Source14.Name = "TextBox_Source14"
        Me.TextBox_Source14.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source14.TabIndex = 202
        Me.TextBox_Source14.Text = ""
        '
        'Label_Source14
        '
        Me.Label_Source14.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source14.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source14.Location = New System.Drawing.Point(48, 390)
        Me.Label_Source14.Name = "Label_Source14"
        Me.Label_Source14.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source14.TabIndex = 201
        Me.Label_Source14.Text = "Contacts"
        Me.Label_Source14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox_Source14ON
        '
        Me.CheckBox_Source14ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source14ON.Location = New System.Drawing.Point(8, 390)
        Me.CheckBox_Source14ON.Name = "CheckBox_Source14ON"
        Me.CheckBox_Source14ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source14ON.TabIndex = 200
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source14ON, "Tick To Copy Contact Data, Account Logins Are NOT Saved - Please Check As Some PC" & _
                " Configurations Store Contact Data At Another Location")
        '
        'CheckBox_Source13ON
        '
        Me.CheckBox_Source13ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source13ON.Location = New System.Drawing.Point(8, 368)
        Me.CheckBox_Source13ON.Name = "CheckBox_Source13ON"
        Me.CheckBox_Source13ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source13ON.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source13ON, "Tick To Copy Outlook Express Data, Account Logins Are NOT Saved - Please Check As" & _
                " Some PC Configurations StoreOutlook Express Data At Another Location")
        '
        'CheckBox_Source12ON
        '
        Me.CheckBox_Source12ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source12ON.Location = New System.Drawing.Point(8, 346)
        Me.CheckBox_Source12ON.Name = "CheckBox_Source12ON"
        Me.CheckBox_Source12ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source12ON.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source12ON, "Tick To Copy MS Outlook Data, Account Logins Are NOT Saved - Please Check As Some" & _
                " PC Configurations Store  MS Outlook Data At Another Location")
        '
        'CheckBox_Source10ON
        '
        Me.CheckBox_Source10ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source10ON.Location = New System.Drawing.Point(8, 302)
        Me.CheckBox_Source10ON.Name = "CheckBox_Source10ON"
        Me.CheckBox_Source10ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source10ON.TabIndex = 197
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source10ON, "Tick To Copy From My Documents - Please Check As Some PC Configurations Store My " & _
                "Documents At Another Location")
        '
        'CheckBox_Source11ON
        '
        Me.CheckBox_Source11ON.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source11ON.Location = New System.Drawing.Point(8, 324)
        Me.CheckBox_Source11ON.Name = "CheckBox_Source11ON"
        Me.CheckBox_Source11ON.Size = New System.Drawing.Size(25, 22)
        Me.CheckBox_Source11ON.TabIndex = 196
        Me.ToolTip1.SetToolTip(Me.CheckBox_Source11ON, "Tick To Copy From Favourites - Please Check As Some PC Configurations Store  Favou" & _
                "rites At Another Location")
        '
        'CheckBox_Source13
        '
        Me.CheckBox_Source13.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source13.Enabled = False
        Me.CheckBox_Source13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source13.Location = New System.Drawing.Point(24, 368)
        Me.CheckBox_Source13.Name = "CheckBox_Source13"
        Me.CheckBox_Source13.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source13.TabIndex = 194
        '
        'CheckBox_Source12
        '
        Me.CheckBox_Source12.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source12.Enabled = False
        Me.CheckBox_Source12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source12.Location = New System.Drawing.Point(24, 346)
        Me.CheckBox_Source12.Name = "CheckBox_Source12"
        Me.CheckBox_Source12.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source12.TabIndex = 193
        '
        'CheckBox_Source10
        '
        Me.CheckBox_Source10.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source10.Enabled = False
        Me.CheckBox_Source10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source10.Location = New System.Drawing.Point(24, 302)
        Me.CheckBox_Source10.Name = "CheckBox_Source10"
        Me.CheckBox_Source10.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source10.TabIndex = 192
        '
        'CheckBox_Source11
        '
        Me.CheckBox_Source11.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source11.Enabled = False
        Me.CheckBox_Source11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source11.Location = New System.Drawing.Point(24, 324)
        Me.CheckBox_Source11.Name = "CheckBox_Source11"
        Me.CheckBox_Source11.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source11.TabIndex = 191
        '
        'Button_Source13
        '
        Me.Button_Source13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source13.Location = New System.Drawing.Point(592, 368)
        Me.Button_Source13.Name = "Button_Source13"
        Me.Button_Source13.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source13.TabIndex = 190
        Me.Button_Source13.Text = "?"
        '
        'Button_Source12
        '
        Me.Button_Source12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source12.Location = New System.Drawing.Point(592, 346)
        Me.Button_Source12.Name = "Button_Source12"
        Me.Button_Source12.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source12.TabIndex = 189
        Me.Button_Source12.Text = "?"
        '
        'Button_Source11
        '
        Me.Button_Source11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source11.Location = New System.Drawing.Point(592, 324)
        Me.Button_Source11.Name = "Button_Source11"
        Me.Button_Source11.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source11.TabIndex = 188
        Me.Button_Source11.Text = "?"
        '
        'Button_Source10
        '
        Me.Button_Source10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Source10.Location = New System.Drawing.Point(592, 302)
        Me.Button_Source10.Name = "Button_Source10"
        Me.Button_Source10.Size = New System.Drawing.Size(24, 22)
        Me.Button_Source10.TabIndex = 187
        Me.Button_Source10.Text = "?"
        '
        'TextBox_Source13
        '
        Me.TextBox_Source13.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source13.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source13.Location = New System.Drawing.Point(152, 368)
        Me.TextBox_Source13.Name = "TextBox_Source13"
        Me.TextBox_Source13.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source13.TabIndex = 186
        Me.TextBox_Source13.Text = ""
        '
        'TextBox_Source12
        '
        Me.TextBox_Source12.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source12.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source12.Location = New System.Drawing.Point(152, 346)
        Me.TextBox_Source12.Name = "TextBox_Source12"
        Me.TextBox_Source12.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source12.TabIndex = 185
        Me.TextBox_Source12.Text = ""
        '
        'TextBox_Source11
        '
        Me.TextBox_Source11.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source11.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source11.Location = New System.Drawing.Point(152, 324)
        Me.TextBox_Source11.Name = "TextBox_Source11"
        Me.TextBox_Source11.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source11.TabIndex = 184
        Me.TextBox_Source11.Text = ""
        '
        'TextBox_Source10
        '
        Me.TextBox_Source10.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Source10.ForeColor = System.Drawing.Color.Crimson
        Me.TextBox_Source10.Location = New System.Drawing.Point(152, 302)
        Me.TextBox_Source10.Name = "TextBox_Source10"
        Me.TextBox_Source10.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Source10.TabIndex = 183
        Me.TextBox_Source10.Text = ""
        '
        'Label_Source13
        '
        Me.Label_Source13.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source13.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source13.Location = New System.Drawing.Point(48, 368)
        Me.Label_Source13.Name = "Label_Source13"
        Me.Label_Source13.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source13.TabIndex = 182
        Me.Label_Source13.Text = "Outlook EXP"
        Me.Label_Source13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source12
        '
        Me.Label_Source12.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source12.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source12.Location = New System.Drawing.Point(48, 346)
        Me.Label_Source12.Name = "Label_Source12"
        Me.Label_Source12.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source12.TabIndex = 181
        Me.Label_Source12.Text = "MS Outlook"
        Me.Label_Source12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source11
        '
        Me.Label_Source11.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source11.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source11.Location = New System.Drawing.Point(48, 324)
        Me.Label_Source11.Name = "Label_Source11"
        Me.Label_Source11.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source11.TabIndex = 180
        Me.Label_Source11.Text = "Favourites"
        Me.Label_Source11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source10
        '
        Me.Label_Source10.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source10.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source10.Location = New System.Drawing.Point(48, 302)
        Me.Label_Source10.Name = "Label_Source10"
        Me.Label_Source10.Size = New System.Drawing.Size(104, 22)
        Me.Label_Source10.TabIndex = 179
        Me.Label_Source10.Text = "My Docs"
        Me.Label_Source10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Big
        '
        Me.Label_Big.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Big.Location = New System.Drawing.Point(8, 414)
        Me.Label_Big.Name = "Label_Big"
        Me.Label_Big.Size = New System.Drawing.Size(753, 40)
        Me.Label_Big.TabIndex = 222
        Me.Label_Big.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_LastBackup
        '
        Me.Label_LastBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LastBackup.ForeColor = System.Drawing.Color.Orange
        Me.Label_LastBackup.Location = New System.Drawing.Point(615, 38)
        Me.Label_LastBackup.Name = "Label_LastBackup"
        Me.Label_LastBackup.Size = New System.Drawing.Size(136, 21)
        Me.Label_LastBackup.TabIndex = 223
        Me.Label_LastBackup.Text = "Last Backup"
        Me.Label_LastBackup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_ResetSpecial
        '
        Me.Button_ResetSpecial.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ResetSpecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ResetSpecial.Location = New System.Drawing.Point(264, 456)
        Me.Button_ResetSpecial.Name = "Button_ResetSpecial"
        Me.Button_ResetSpecial.Size = New System.Drawing.Size(128, 32)
        Me.Button_ResetSpecial.TabIndex = 225
        Me.Button_ResetSpecial.Text = "Rest Folders"
        Me.Button_ResetSpecial.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_ResetSpecial, "Reset My Docs, Ms Outlook, Outlook Express, Contacts To Factory Default - Check L" & _
                "ocations As May Not Match Your Configuration")
        '
        'Button_ServerAdmin
        '
        Me.Button_ServerAdmin.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ServerAdmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ServerAdmin.Location = New System.Drawing.Point(264, 520)
        Me.Button_ServerAdmin.Name = "Button_ServerAdmin"
        Me.Button_ServerAdmin.Size = New System.Drawing.Size(128, 32)
        Me.Button_ServerAdmin.TabIndex = 226
        Me.Button_ServerAdmin.Text = "Server Admin"
        Me.Button_ServerAdmin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_ServerAdmin, "If Your Licence Is Exceeded You May Delete One Or More PCs From The Log File ")
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(152, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(464, 381)
        Me.ListBox1.TabIndex = 227
        '
        'Label_RemoveBackupList
        '
        Me.Label_RemoveBackupList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RemoveBackupList.Location = New System.Drawing.Point(192, 8)
        Me.Label_RemoveBackupList.Name = "Label_RemoveBackupList"
        Me.Label_RemoveBackupList.Size = New System.Drawing.Size(384, 24)
        Me.Label_RemoveBackupList.TabIndex = 228
        Me.Label_RemoveBackupList.Text = "Double Click on PC to REMOVE from Backup List to Conform to Licence"
        Me.Label_RemoveBackupList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Users
        '
        Me.Label_Users.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Users.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Users.Location = New System.Drawing.Point(649, 489)
        Me.Label_Users.Name = "Label_Users"
        Me.Label_Users.Size = New System.Drawing.Size(112, 32)
        Me.Label_Users.TabIndex = 229
        Me.Label_Users.Text = "Total Users="
        Me.Label_Users.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Licence
        '
        Me.Label_Licence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Licence.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Licence.Location = New System.Drawing.Point(649, 457)
        Me.Label_Licence.Name = "Label_Licence"
        Me.Label_Licence.Size = New System.Drawing.Size(112, 32)
        Me.Label_Licence.TabIndex = 230
        Me.Label_Licence.Text = "User Licences ="
        Me.Label_Licence.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_CloseBox
        '
        Me.Button_CloseBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_CloseBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_CloseBox.Location = New System.Drawing.Point(488, 416)
        Me.Button_CloseBox.Name = "Button_CloseBox"
        Me.Button_CloseBox.Size = New System.Drawing.Size(128, 32)
        Me.Button_CloseBox.TabIndex = 231
        Me.Button_CloseBox.Text = "Close Admin"
        '
        'Label_Blocking
        '
        Me.Label_Blocking.BackColor = System.Drawing.Color.Transparent
        Me.Label_Blocking.Location = New System.Drawing.Point(0, 0)
        Me.Label_Blocking.Name = "Label_Blocking"
        Me.Label_Blocking.Size = New System.Drawing.Size(800, 640)
        Me.Label_Blocking.TabIndex = 232
        '
        'Label_DemoMode
        '
        Me.Label_DemoMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DemoMode.ForeColor = System.Drawing.Color.Red
        Me.Label_DemoMode.Location = New System.Drawing.Point(649, 521)
        Me.Label_DemoMode.Name = "Label_DemoMode"
        Me.Label_DemoMode.Size = New System.Drawing.Size(112, 32)
        Me.Label_DemoMode.TabIndex = 233
        Me.Label_DemoMode.Text = "Demo Mode"
        Me.Label_DemoMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Exit
        '
        Me.Button_Exit.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Exit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Exit.Location = New System.Drawing.Point(520, 487)
        Me.Button_Exit.Name = "Button_Exit"
        Me.Button_Exit.Size = New System.Drawing.Size(128, 65)
        Me.Button_Exit.TabIndex = 234
        Me.Button_Exit.Text = "EXIT"
        '
        'Button_Licences
        '
        Me.Button_Licences.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Licences.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Licences.Location = New System.Drawing.Point(520, 456)
        Me.Button_Licences.Name = "Button_Licences"
        Me.Button_Licences.Size = New System.Drawing.Size(128, 32)
        Me.Button_Licences.TabIndex = 235
        Me.Button_Licences.Text = "Licenses"
        Me.Button_Licences.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_Licences, "When  You Have Purchased A Licence Then It Can Be Entered Here")
        '
        'CheckBox_ShutDown
        '
        Me.CheckBox_ShutDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CheckBox_ShutDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_ShutDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_ShutDown.Location = New System.Drawing.Point(393, 522)
        Me.CheckBox_ShutDown.Name = "CheckBox_ShutDown"
        Me.CheckBox_ShutDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox_ShutDown.Size = New System.Drawing.Size(128, 30)
        Me.CheckBox_ShutDown.TabIndex = 236
        Me.CheckBox_ShutDown.Text = "Auto ShutDown"
        Me.CheckBox_ShutDown.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox_ShutDown, "Tick This Box And The PC Will Close Down After Backup - Certail Types Of Crash/Lo" & _
                "ckups May Prevent Shutdown!")
        Me.ToolTip1.AutomaticDelay = 3000
        '
        'CheckBox_lock
        '
        Me.CheckBox_lock.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CheckBox_lock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_lock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_lock.Location = New System.Drawing.Point(393, 458)
        Me.CheckBox_lock.Name = "CheckBox_lock"
        Me.CheckBox_lock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox_lock.Size = New System.Drawing.Size(128, 30)
        Me.CheckBox_lock.TabIndex = 291
        Me.CheckBox_lock.Text = "Unlock"
        Me.CheckBox_lock.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox_lock, "Tick This Box And The PC Will Close Down After Backup - Certail Types Of Crash/Lo" & _
                "ckups May Prevent Shutdown!")
        '
        'CheckBox_UnlockLog
        '
        Me.CheckBox_UnlockLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CheckBox_UnlockLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_UnlockLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_UnlockLog.Location = New System.Drawing.Point(393, 490)
        Me.CheckBox_UnlockLog.Name = "CheckBox_UnlockLog"
        Me.CheckBox_UnlockLog.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox_UnlockLog.Size = New System.Drawing.Size(128, 30)
        Me.CheckBox_UnlockLog.TabIndex = 292
        Me.CheckBox_UnlockLog.Text = "Log"
        Me.CheckBox_UnlockLog.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CheckBox_UnlockLog, "Tick This Box And The PC Will Close Down After Backup - Certail Types Of Crash/Lo" & _
                "ckups May Prevent Shutdown!")
        '
        'Label_LogT
        '
        Me.Label_LogT.BackColor = System.Drawing.SystemColors.Control
        Me.Label_LogT.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LogT.ForeColor = System.Drawing.Color.Peru
        Me.Label_LogT.Location = New System.Drawing.Point(151, 38)
        Me.Label_LogT.Name = "Label_LogT"
        Me.Label_LogT.Size = New System.Drawing.Size(464, 22)
        Me.Label_LogT.TabIndex = 256
        Me.Label_LogT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Destination1T
        '
        Me.Label_Destination1T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Destination1T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Destination1T.ForeColor = System.Drawing.Color.Blue
        Me.Label_Destination1T.Location = New System.Drawing.Point(151, 60)
        Me.Label_Destination1T.Name = "Label_Destination1T"
        Me.Label_Destination1T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Destination1T.TabIndex = 257
        Me.Label_Destination1T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Destination2T
        '
        Me.Label_Destination2T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Destination2T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Destination2T.ForeColor = System.Drawing.Color.Blue
        Me.Label_Destination2T.Location = New System.Drawing.Point(151, 82)
        Me.Label_Destination2T.Name = "Label_Destination2T"
        Me.Label_Destination2T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Destination2T.TabIndex = 258
        Me.Label_Destination2T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source1T
        '
        Me.Label_Source1T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source1T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source1T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source1T.Location = New System.Drawing.Point(151, 104)
        Me.Label_Source1T.Name = "Label_Source1T"
        Me.Label_Source1T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source1T.TabIndex = 259
        Me.Label_Source1T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source2T
        '
        Me.Label_Source2T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source2T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source2T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source2T.Location = New System.Drawing.Point(151, 126)
        Me.Label_Source2T.Name = "Label_Source2T"
        Me.Label_Source2T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source2T.TabIndex = 260
        Me.Label_Source2T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source3T
        '
        Me.Label_Source3T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source3T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source3T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source3T.Location = New System.Drawing.Point(151, 148)
        Me.Label_Source3T.Name = "Label_Source3T"
        Me.Label_Source3T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source3T.TabIndex = 261
        Me.Label_Source3T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source4T
        '
        Me.Label_Source4T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source4T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source4T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source4T.Location = New System.Drawing.Point(151, 170)
        Me.Label_Source4T.Name = "Label_Source4T"
        Me.Label_Source4T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source4T.TabIndex = 262
        Me.Label_Source4T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source5T
        '
        Me.Label_Source5T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source5T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source5T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source5T.Location = New System.Drawing.Point(151, 192)
        Me.Label_Source5T.Name = "Label_Source5T"
        Me.Label_Source5T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source5T.TabIndex = 263
        Me.Label_Source5T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source6T
        '
        Me.Label_Source6T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source6T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source6T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source6T.Location = New System.Drawing.Point(151, 214)
        Me.Label_Source6T.Name = "Label_Source6T"
        Me.Label_Source6T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source6T.TabIndex = 264
        Me.Label_Source6T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source7T
        '
        Me.Label_Source7T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source7T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source7T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source7T.Location = New System.Drawing.Point(151, 236)
        Me.Label_Source7T.Name = "Label_Source7T"
        Me.Label_Source7T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source7T.TabIndex = 265
        Me.Label_Source7T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source10T
        '
        Me.Label_Source10T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source10T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source10T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source10T.Location = New System.Drawing.Point(151, 302)
        Me.Label_Source10T.Name = "Label_Source10T"
        Me.Label_Source10T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source10T.TabIndex = 266
        Me.Label_Source10T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source8T
        '
        Me.Label_Source8T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source8T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source8T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source8T.Location = New System.Drawing.Point(151, 258)
        Me.Label_Source8T.Name = "Label_Source8T"
        Me.Label_Source8T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source8T.TabIndex = 267
        Me.Label_Source8T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source9T
        '
        Me.Label_Source9T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source9T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source9T.Location = New System.Drawing.Point(151, 280)
        Me.Label_Source9T.Name = "Label_Source9T"
        Me.Label_Source9T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source9T.TabIndex = 268
        Me.Label_Source9T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source14T
        '
        Me.Label_Source14T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source14T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source14T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source14T.Location = New System.Drawing.Point(151, 390)
        Me.Label_Source14T.Name = "Label_Source14T"
        Me.Label_Source14T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source14T.TabIndex = 269
        Me.Label_Source14T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source13T
        '
        Me.Label_Source13T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source13T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source13T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source13T.Location = New System.Drawing.Point(151, 368)
        Me.Label_Source13T.Name = "Label_Source13T"
        Me.Label_Source13T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source13T.TabIndex = 270
        Me.Label_Source13T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source12T
        '
        Me.Label_Source12T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source12T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source12T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source12T.Location = New System.Drawing.Point(151, 346)
        Me.Label_Source12T.Name = "Label_Source12T"
        Me.Label_Source12T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source12T.TabIndex = 271
        Me.Label_Source12T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Source11T
        '
        Me.Label_Source11T.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Source11T.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source11T.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source11T.Location = New System.Drawing.Point(151, 324)
        Me.Label_Source11T.Name = "Label_Source11T"
        Me.Label_Source11T.Size = New System.Drawing.Size(464, 22)
        Me.Label_Source11T.TabIndex = 272
        Me.Label_Source11T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Destination1
        '
        Me.TextBox_Destination1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Destination1.ForeColor = System.Drawing.Color.Blue
        Me.TextBox_Destination1.Location = New System.Drawing.Point(151, 60)
        Me.TextBox_Destination1.Name = "TextBox_Destination1"
        Me.TextBox_Destination1.Size = New System.Drawing.Size(440, 22)
        Me.TextBox_Destination1.TabIndex = 273
        Me.TextBox_Destination1.Text = ""
        '
        'Label_Destination1Date
        '
        Me.Label_Destination1Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Destination1Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Destination1Date.ForeColor = System.Drawing.Color.Blue
        Me.Label_Destination1Date.Location = New System.Drawing.Point(614, 60)
        Me.Label_Destination1Date.Name = "Label_Destination1Date"
        Me.Label_Destination1Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Destination1Date.TabIndex = 274
        Me.Label_Destination1Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source11Date
        '
        Me.Label_Source11Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source11Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source11Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source11Date.Location = New System.Drawing.Point(614, 324)
        Me.Label_Source11Date.Name = "Label_Source11Date"
        Me.Label_Source11Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source11Date.TabIndex = 275
        Me.Label_Source11Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source1Date
        '
        Me.Label_Source1Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source1Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source1Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source1Date.Location = New System.Drawing.Point(614, 104)
        Me.Label_Source1Date.Name = "Label_Source1Date"
        Me.Label_Source1Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source1Date.TabIndex = 276
        Me.Label_Source1Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Destination2Date
        '
        Me.Label_Destination2Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Destination2Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Destination2Date.ForeColor = System.Drawing.Color.Blue
        Me.Label_Destination2Date.Location = New System.Drawing.Point(614, 82)
        Me.Label_Destination2Date.Name = "Label_Destination2Date"
        Me.Label_Destination2Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Destination2Date.TabIndex = 277
        Me.Label_Destination2Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source2Date
        '
        Me.Label_Source2Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source2Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source2Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source2Date.Location = New System.Drawing.Point(614, 126)
        Me.Label_Source2Date.Name = "Label_Source2Date"
        Me.Label_Source2Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source2Date.TabIndex = 278
        Me.Label_Source2Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source3Date
        '
        Me.Label_Source3Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source3Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source3Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source3Date.Location = New System.Drawing.Point(614, 148)
        Me.Label_Source3Date.Name = "Label_Source3Date"
        Me.Label_Source3Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source3Date.TabIndex = 279
        Me.Label_Source3Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source4Date
        '
        Me.Label_Source4Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source4Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source4Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source4Date.Location = New System.Drawing.Point(614, 170)
        Me.Label_Source4Date.Name = "Label_Source4Date"
        Me.Label_Source4Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source4Date.TabIndex = 280
        Me.Label_Source4Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source8Date
        '
        Me.Label_Source8Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source8Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source8Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source8Date.Location = New System.Drawing.Point(614, 258)
        Me.Label_Source8Date.Name = "Label_Source8Date"
        Me.Label_Source8Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source8Date.TabIndex = 281
        Me.Label_Source8Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source6Date
        '
        Me.Label_Source6Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source6Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source6Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source6Date.Location = New System.Drawing.Point(614, 214)
        Me.Label_Source6Date.Name = "Label_Source6Date"
        Me.Label_Source6Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source6Date.TabIndex = 282
        Me.Label_Source6Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source5Date
        '
        Me.Label_Source5Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source5Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source5Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source5Date.Location = New System.Drawing.Point(614, 192)
        Me.Label_Source5Date.Name = "Label_Source5Date"
        Me.Label_Source5Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source5Date.TabIndex = 283
        Me.Label_Source5Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source10Date
        '
        Me.Label_Source10Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source10Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source10Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source10Date.Location = New System.Drawing.Point(614, 302)
        Me.Label_Source10Date.Name = "Label_Source10Date"
        Me.Label_Source10Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source10Date.TabIndex = 284
        Me.Label_Source10Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source9Date
        '
        Me.Label_Source9Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source9Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source9Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source9Date.Location = New System.Drawing.Point(614, 280)
        Me.Label_Source9Date.Name = "Label_Source9Date"
        Me.Label_Source9Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source9Date.TabIndex = 285
        Me.Label_Source9Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source7Date
        '
        Me.Label_Source7Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source7Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source7Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source7Date.Location = New System.Drawing.Point(614, 236)
        Me.Label_Source7Date.Name = "Label_Source7Date"
        Me.Label_Source7Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source7Date.TabIndex = 286
        Me.Label_Source7Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source12Date
        '
        Me.Label_Source12Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source12Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source12Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source12Date.Location = New System.Drawing.Point(614, 346)
        Me.Label_Source12Date.Name = "Label_Source12Date"
        Me.Label_Source12Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source12Date.TabIndex = 287
        Me.Label_Source12Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source13Date
        '
        Me.Label_Source13Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source13Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source13Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source13Date.Location = New System.Drawing.Point(614, 368)
        Me.Label_Source13Date.Name = "Label_Source13Date"
        Me.Label_Source13Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source13Date.TabIndex = 288
        Me.Label_Source13Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Source14Date
        '
        Me.Label_Source14Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Source14Date.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Source14Date.ForeColor = System.Drawing.Color.Crimson
        Me.Label_Source14Date.Location = New System.Drawing.Point(614, 390)
        Me.Label_Source14Date.Name = "Label_Source14Date"
        Me.Label_Source14Date.Size = New System.Drawing.Size(136, 21)
        Me.Label_Source14Date.TabIndex = 289
        Me.Label_Source14Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox_Source14
        '
        Me.CheckBox_Source14.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox_Source14.Enabled = False
        Me.CheckBox_Source14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox_Source14.Location = New System.Drawing.Point(24, 390)
        Me.CheckBox_Source14.Name = "CheckBox_Source14"
        Me.CheckBox_Source14.Size = New System.Drawing.Size(24, 22)
        Me.CheckBox_Source14.TabIndex = 290
        '
        'Label_SelFound
        '
        Me.Label_SelFound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SelFound.ForeColor = System.Drawing.Color.Orange
        Me.Label_SelFound.Location = New System.Drawing.Point(8, 40)
        Me.Label_SelFound.Name = "Label_SelFound"
        Me.Label_SelFound.Size = New System.Drawing.Size(48, 21)
        Me.Label_SelFound.TabIndex = 293
        Me.Label_SelFound.Text = "Select"
        Me.Label_SelFound.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Heading
        '
        Me.Label_Heading.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Heading.Location = New System.Drawing.Point(104, 3)
        Me.Label_Heading.Name = "Label_Heading"
        Me.Label_Heading.Size = New System.Drawing.Size(576, 32)
        Me.Label_Heading.TabIndex = 294
        Me.Label_Heading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form_MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.Button_Exit
        Me.ClientSize = New System.Drawing.Size(792, 606)
        Me.Controls.Add(Me.Label_Heading)
        Me.Controls.Add(Me.Button_Backup)
        Me.Controls.Add(Me.Label_Log)
        Me.Controls.Add(Me.Label_SelFound)
        Me.Controls.Add(Me.CheckBox_UnlockLog)
        Me.Controls.Add(Me.CheckBox_lock)
        Me.Controls.Add(Me.CheckBox_Source14)
        Me.Controls.Add(Me.Label_Source14Date)
        Me.Controls.Add(Me.Label_Source13Date)
        Me.Controls.Add(Me.Label_Source12Date)
        Me.Controls.Add(Me.Label_Source7Date)
        Me.Controls.Add(Me.Label_Source9Date)
        Me.Controls.Add(Me.Label_Source10Date)
        Me.Controls.Add(Me.Label_Source5Date)
        Me.Controls.Add(Me.Label_Source6Date)
        Me.Controls.Add(Me.Label_Source8Date)
        Me.Controls.Add(Me.Label_Source4Date)
        Me.Controls.Add(Me.Label_Source3Date)
        Me.Controls.Add(Me.Label_Source2Date)
        Me.Controls.Add(Me.Label_Destination2Date)
        Me.Controls.Add(Me.Label_Source1Date)
        Me.Controls.Add(Me.Label_Source11Date)
        Me.Controls.Add(Me.Label_Destination1Date)
        Me.Controls.Add(Me.CheckBox_Source13)
        Me.Controls.Add(Me.CheckBox_Source12)
        Me.Controls.Add(Me.CheckBox_Source10)
        Me.Controls.Add(Me.CheckBox_Source11)
        Me.Controls.Add(Me.CheckBox_Source9)
        Me.Controls.Add(Me.CheckBox_Source8)
        Me.Controls.Add(Me.CheckBox_Source7)
        Me.Controls.Add(Me.CheckBox_Source6)
        Me.Controls.Add(Me.CheckBox_Source5)
        Me.Controls.Add(Me.CheckBox_Source4)
        Me.Controls.Add(Me.CheckBox_Source3)
        Me.Controls.Add(Me.CheckBox_Source2)
        Me.Controls.Add(Me.CheckBox_Source1)
        Me.Controls.Add(Me.CheckBox_Destination2)
        Me.Controls.Add(Me.CheckBox_Destination1)
        Me.Controls.Add(Me.Label_Destination2T)
        Me.Controls.Add(Me.Label_Source11T)
        Me.Controls.Add(Me.Label_Source12T)
        Me.Controls.Add(Me.Label_Source13T)
        Me.Controls.Add(Me.Label_Source14T)
        Me.Controls.Add(Me.Label_Source9T)
        Me.Controls.Add(Me.Label_Source8T)
        Me.Controls.Add(Me.Label_Source10T)
        Me.Controls.Add(Me.Label_Source7T)
        Me.Controls.Add(Me.Label_Source6T)
        Me.Controls.Add(Me.Label_Source5T)
        Me.Controls.Add(Me.Label_Source4T)
        Me.Controls.Add(Me.Label_Source3T)
        Me.Controls.Add(Me.Label_Source2T)
        Me.Controls.Add(Me.Label_Source1T)
        Me.Controls.Add(Me.Label_Destination1T)
        Me.Controls.Add(Me.Label_LogT)
        Me.Controls.Add(Me.CheckBox_Source14ON)
        Me.Controls.Add(Me.Button_Log)
        Me.Controls.Add(Me.Button_Source14)
        Me.Controls.Add(Me.Button_Source13)
        Me.Controls.Add(Me.Button_Source12)
        Me.Controls.Add(Me.Button_Source11)
        Me.Controls.Add(Me.Button_Source10)
        Me.Controls.Add(Me.Button_Source9)
        Me.Controls.Add(Me.Button_Source8)
        Me.Controls.Add(Me.Button_Source7)
        Me.Controls.Add(Me.Button_Source6)
        Me.Controls.Add(Me.Button_Source5)
        Me.Controls.Add(Me.Button_Source4)
        Me.Controls.Add(Me.Button_Source3)
        Me.Controls.Add(Me.Button_Source2)
        Me.Controls.Add(Me.Button_Source1)
        Me.Controls.Add(Me.Button_Destination2)
        Me.Controls.Add(Me.Button_Destination1)
        Me.Controls.Add(Me.CheckBox_ShutDown)
        Me.Controls.Add(Me.Button_Licences)
        Me.Controls.Add(Me.Button_Exit)
        Me.Controls.Add(Me.Label_DemoMode)
        Me.Controls.Add(Me.Button_CloseBox)
        Me.Controls.Add(Me.Label_Licence)
        Me.Controls.Add(Me.Label_Users)
        Me.Controls.Add(Me.Label_RemoveBackupList)
        Me.Controls.Add(Me.Button_ServerAdmin)
        Me.Controls.Add(Me.Button_ResetSpecial)
        Me.Controls.Add(Me.Label_LastBackup)
        Me.Controls.Add(Me.TextBox_Source14)
        Me.Controls.Add(Me.TextBox_Source13)
        Me.Controls.Add(Me.TextBox_Source12)
        Me.Controls.Add(Me.TextBox_Source11)
        Me.Controls.Add(Me.TextBox_Source10)
        Me.Controls.Add(Me.TextBox_Source9)
        Me.Controls.Add(Me.TextBox_Log)
        Me.Controls.Add(Me.TextBox_Source8)
        Me.Controls.Add(Me.TextBox_Source7)
        Me.Controls.Add(Me.TextBox_Source6)
        Me.Controls.Add(Me.TextBox_Source5)
        Me.Controls.Add(Me.TextBox_Source4)
        Me.Controls.Add(Me.TextBox_Source3)
        Me.Controls.Add(Me.TextBox_Source2)
        Me.Controls.Add(Me.TextBox_Source1)
        Me.Controls.Add(Me.TextBox_Destination2)
        Me.Controls.Add(Me.Label_Big)
        Me.Controls.Add(Me.Label_Source14)
        Me.Controls.Add(Me.CheckBox_Source13ON)
        Me.Controls.Add(Me.CheckBox_Source12ON)
        Me.Controls.Add(Me.CheckBox_Source10ON)
        Me.Controls.Add(Me.CheckBox_Source11ON)
        Me.Controls.Add(Me.Label_Source13)
        Me.Controls.Add(Me.Label_Source12)
        Me.Controls.Add(Me.Label_Source11)
        Me.Controls.Add(Me.Label_Source10)
        Me.Controls.Add(Me.CheckBox_Source9ON)
        Me.Controls.Add(Me.Label_Source9)
        Me.Controls.Add(Me.CheckBox_Source8ON)
        Me.Controls.Add(Me.CheckBox_Source7ON)
        Me.Controls.Add(Me.CheckBox_Source6ON)
        Me.Controls.Add(Me.CheckBox_Source5ON)
        Me.Controls.Add(Me.CheckBox_Source4ON)
        Me.Controls.Add(Me.CheckBox_Source3ON)
        Me.Controls.Add(Me.CheckBox_Source2ON)
        Me.Controls.Add(Me.CheckBox_Source1ON)
        Me.Controls.Add(Me.CheckBox_Destination2ON)
        Me.Controls.Add(Me.CheckBox_Destination1ON)
        Me.Controls.Add(Me.Button_Test)
        Me.Controls.Add(Me.Button_Save)
        Me.Controls.Add(Me.Button_Load)
        Me.Controls.Add(Me.Label_Source8)
        Me.Controls.Add(Me.Label_Source7)
        Me.Controls.Add(Me.Label_Source6)
        Me.Controls.Add(Me.Label_Source5)
        Me.Controls.Add(Me.Label_Source4)
        Me.Controls.Add(Me.Label_Source3)
        Me.Controls.Add(Me.Label_Source2)
        Me.Controls.Add(Me.Label_Source1)
        Me.Controls.Add(Me.Label_Destination2)
        Me.Controls.Add(Me.Label_Destination1)
        Me.Controls.Add(Me.Button_ReinstallServer)
        Me.Controls.Add(Me.Label_Blocking)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox_Destination1)
        Me.Controls.Add(Me.Label_LoadError)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup  folders from your pc to servers or other workstations with this utility (c)Evnenix UK Ltd 2006 V3.50"
        Me.ResumeLayout(False)

    End Sub
End Class
