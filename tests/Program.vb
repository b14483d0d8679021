' The program's forms share modMain's globals and beacon.ini, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's own forms as IARUbeacon does and reaches the handlers that only events
''' call.
''' </summary>
Friend Module Program

    ''' <summary>beacon.ini beside IARUbeacon.exe, where App_Path points.</summary>
    Friend ReadOnly IniFile As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath), "beacon.ini")

    ''' <summary>
    ''' Writes beacon.ini with the given lines (removes it when there are none) and shows a new
    ''' default frmMain, whose Load reads the file. Load drops the first six characters of App_Path
    ''' ("file:/" under Mono), so the path is read from the root folder, as the program is started.
    ''' </summary>
    Friend Function StartMain(ParamArray lines As String()) As frmMain
        Environment.CurrentDirectory = "/"
        If lines.Length = 0 Then File.Delete(IniFile) Else File.WriteAllLines(IniFile, lines)
        Forms.frmMain = Nothing
        Forms.frmSettings = Nothing
        Forms.frmMain.Show()
        Return Forms.frmMain
    End Function

    ''' <summary>The program's default form instances, which its own code uses.</summary>
    Friend ReadOnly Property Forms As Global.IARUbeacon.My.MyProject.MyForms
        Get
            Return Global.IARUbeacon.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Calls a Private or Protected Sub, as the event that reaches it would.</summary>
    Friend Sub Raise(target As Object, name As String, ParamArray args As Object())
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    ''' <summary>
    ''' Runs an action that shows a message box, closes the box and returns its caption, or Nothing
    ''' when no box was shown.
    ''' </summary>
    Friend Function Answered(action As Action) As String
        Dim caption As String = Nothing
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToArray()
                                       caption = box.Text
                                       box.Close()
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return caption
    End Function

    ''' <summary>The calls of the visible map labels; each of the eighteen is named "lbl" and its call.</summary>
    Friend Function Shown(f As frmMain) As String()
        Return Stations(f).Where(Function(l) l.Visible).Select(Function(l) l.Text).ToArray()
    End Function

    Friend Function Stations(f As frmMain) As IEnumerable(Of Label)
        Return f.Controls.OfType(Of Label)().Where(Function(l) l.Name = "lbl" & l.Text)
    End Function

End Module
