Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the form's own members, private ones by reflection, on logs made in temporary folders. The
''' registry the program writes is kept in a temporary store, so the machine's stays as it was.
''' </summary>
Module Support
    Private ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), "calvalin-tests-" & Guid.NewGuid().ToString("N"))

    Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Temp, "registry"))
    End Sub

    Function NewFolder(Optional ByVal Name As String = "") As String
        Dim Folder As String = Path.Combine(Temp, Guid.NewGuid().ToString("N"), Name)
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    Function Run(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Target, Args)
    End Function

    Function Field(ByVal Form As Form_MainForm, ByVal Name As String) As Object
        Return GetType(Form_MainForm).GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Form)
    End Function

    Sub SetField(ByVal Form As Form_MainForm, ByVal Name As String, ByVal Value As Object)
        GetType(Form_MainForm).GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Form, Value)
    End Sub

    Function Db(ByVal Form As Form_MainForm) As OpenCloseDB
        Return CType(Field(Form, "OpenCloseDB"), OpenCloseDB)
    End Function

    ''' <summary>
    ''' Points this PC's registry at Folder, as the program does once a log is chosen.
    ''' </summary>
    Sub Register(ByVal Folder As String)
        Using Form = NewForm()
            Run(Form, "AddKey")
            Run(Form, "UpdateAllKeys", Folder & "\")
        End Using
    End Sub

    ''' <summary>
    ''' Makes a log as Reinstall Server does, with the server row holding Licence, one row for each
    ''' PC named, and points the registry at it. Returns the log's folder.
    ''' </summary>
    Function NewLog(ByVal Licence As Integer, ParamArray PCs() As String) As String
        Dim Folder As String = NewFolder()
        Makedb(Folder & "\")
        Dim Log As New OpenCloseDB
        Log.AddPasword(Folder & "\CalvaLin.dat")
        Log.OpenDB(Folder & "\CalvaLin.dat")
        Log.OpenRS(0)
        For Each Name As String In {"CalvaLin Server"}.Concat(PCs)
            Log.RS(0).AddNew()
            Log.RS(0).Fields("Ref").Value = Licence
            Log.RS(0).Fields("Name").Value = Name
            Log.RS(0).Update()
        Next
        Log.CloseRS(0)
        Log.CloseDB()
        Register(Folder)
        Return Folder
    End Function

    ''' <summary>
    ''' A main window whose images come from beside this assembly, not the test host's folder.
    ''' </summary>
    Function NewForm() As Form_MainForm
        NewForm = New Form_MainForm
        SetField(NewForm, "SysPath", AppDomain.CurrentDomain.BaseDirectory)
    End Function

    ''' <summary>
    ''' A main window started as the program starts it, its Load run without showing it.
    ''' </summary>
    Function Started() As Form_MainForm
        Started = NewForm()
        Run(Started, "OnLoad", EventArgs.Empty)
    End Function

    ''' <summary>
    ''' What Button_Save_Click does once YES is answered.
    ''' </summary>
    Sub Save(ByVal Form As Form_MainForm)
        Run(Form, "OpenDBX")
        Run(Form, "SaveBoxes")
        Run(Form, "CloseDBX")
    End Sub

    ''' <summary>
    ''' This PC's row of the log, read through the program's own recordset.
    ''' </summary>
    Function Row(ByVal Form As Form_MainForm, ByVal Name As String) As Object
        Run(Form, "OpenDBX")
        Db(Form).RS(0).Seek("=", Environment.MachineName)
        Row = Db(Form).RS(0).Fields(Name).Value
        Run(Form, "CloseDBX")
    End Function
End Module
