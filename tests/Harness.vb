' The harness: each test copies the program's output folder, then runs this assembly there as a child process
' (Main below), which starts Diary.exe's own entry point in that process and drives it from a second thread,
' answering its dialogs. The child has its own HOME, so the user's settings are never touched.
Imports System.Data.Odbc
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Harness
    <Runtime.InteropServices.DllImport("libc")>
    Private Sub _exit(ByVal status As Integer)
    End Sub

    <STAThread>
    Public Function Main(ByVal args() As String) As Integer
        For Each setting In args.Skip(2).Select(Function(a) a.Split({"="c}, 2))
            Dim settings = Diary.My.MySettings.Default
            settings(setting(0)) = Convert.ChangeType(setting(1), settings.Properties(setting(0)).PropertyType, Globalization.CultureInfo.InvariantCulture)
            settings.Save()
        Next
        ' Leave at once on exit: Mono's finalizers of the program's forms can fail while it shuts down.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() _exit(Environment.ExitCode)
        Dim scenario As MethodInfo = Type.GetType("Diary.Tests." & args(0)).GetMethod(args(1))
        Dim driver As New Threading.Thread(
            Sub()
                Try
                    scenario.Invoke(Nothing, Nothing)
                Catch ex As Threading.ThreadAbortException
                Catch ex As Exception
                    Console.WriteLine("FAILED: " & If(ex.InnerException, ex).ToString)
                    Environment.Exit(3)
                End Try
            End Sub)
        driver.IsBackground = True
        driver.Start()
        AppDomain.CurrentDomain.ExecuteAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Diary.exe"))
        Return 0
    End Function

    ' ---- child side: the driver ----

    Public Function WaitFor(ByVal name As String) As Form
        Return Poll(Function() OpenForms().FirstOrDefault(Function(f) f.Name = name AndAlso WasShown(f)), "no form " & name)
    End Function

    ' Waits up to 20 s for find to give a form.
    Private Function Poll(ByVal find As Func(Of Form), ByVal missing As String) As Form
        Dim stopAt = Now.AddSeconds(20)
        Do While Now < stopAt
            Dim f = find()
            If f IsNot Nothing Then Return f
            Threading.Thread.Sleep(100)
        Loop
        Throw New TimeoutException(missing)
    End Function

    ' The open forms, read from the driver's thread while the program's thread may change them.
    Public Function OpenForms() As Form()
        Do
            Try
                Return Application.OpenForms.Cast(Of Form).ToArray
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    Private Function WasShown(ByVal f As Form) As Boolean
        Return CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    Public Function OnUI(Of T)(ByVal f As Form, ByVal work As Func(Of T)) As T
        Return CType(f.Invoke(work), T)
    End Function

    ' Clicks a button; what its handler throws, which would end the program, is reported (BeginInvoke keeps it).
    Public Sub Click(ByVal f As Form, ByVal control As String)
        f.BeginInvoke(New Action(Sub()
                                     Try
                                         f.Controls(control).Focus()
                                         CType(f.Controls(control), Button).PerformClick()
                                     Catch ex As Exception
                                         Console.WriteLine("FAILED: " & ex.ToString)
                                     End Try
                                 End Sub))
        Threading.Thread.Sleep(300)
    End Sub

    ' Raises a control's protected event method (OnScroll, OnKeyDown, ...) as its window messages would.
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As Object)
        target.GetType.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub

    ' Types into a control as a user does: it has the focus while its text changes.
    Public Sub TypeInto(ByVal f As Form, ByVal control As String, ByVal text As String)
        OnUI(f, Function()
                    f.Controls(control).Focus()
                    f.Controls(control).Text = text
                    Return True
                End Function)
    End Sub

    ' The newest dialog shown, if any.
    Private Function Newest() As Form
        Return OpenForms().LastOrDefault(Function(f) f.GetType.Assembly IsNot GetType(Diary.frmSettings).Assembly AndAlso WasShown(f))
    End Function

    Public Function Dialog() As Form
        Return Poll(AddressOf Newest, "no dialog")
    End Function

    ' Answers the next dialog: types the text, if any, into its first text box, clicks the button; returns what it said.
    Public Function Answer(ByVal button As String, Optional ByVal typed As String = Nothing) As String
        Dim d = Dialog()
        Dim text = OnUI(d, Function()
                           Dim all = Descendants(d)
                           Dim said = d.Text & "|" & CStr(d.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(d)) &
                                      "|" & String.Join("|", all.OfType(Of Label).Select(Function(l) l.Text))
                           If typed IsNot Nothing Then all.First(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = typed
                           Dim buttons = all.OfType(Of Button).ToList
                           Dim extra = TryCast(d.GetType.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(d), Button())
                           If extra IsNot Nothing Then buttons.AddRange(extra.Where(Function(b) b IsNot Nothing))
                           Dim target = buttons.First(Function(b) b.Text.Replace("&", "") = button)
                           Console.WriteLine("dialog: " & said)
                           d.BeginInvoke(New Action(AddressOf target.PerformClick))
                           Return said
                       End Function)
        Dim stopAt = Now.AddSeconds(20)
        Do While OpenForms().Contains(d) AndAlso Newest() Is d
            If Now > stopAt Then Throw New TimeoutException("still open: " & text)
            Threading.Thread.Sleep(50)
        Loop
        Threading.Thread.Sleep(300) ' lets the code after the dialog run before the next step
        Return text
    End Function

    Private Function Descendants(ByVal parent As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each c As Control In parent.Controls
            all.Add(c)
            all.AddRange(Descendants(c))
        Next
        Return all
    End Function

    ' ---- parent side ----

    Private ReadOnly Output As String = AppDomain.CurrentDomain.BaseDirectory

    ' A fresh copy of the output folder, with the shipped diary.mdb and its own HOME.
    Public Function NewCopy() As String
        Dim dir = Path.Combine(Path.GetTempPath, "diary-test-" & Guid.NewGuid.ToString("N"))
        For Each f In Directory.GetFiles(Output, "*", SearchOption.AllDirectories)
            Dim target = Path.Combine(dir, f.Substring(Output.Length).TrimStart("/"c))
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        Directory.CreateDirectory(Path.Combine(dir, "home"))
        Return dir
    End Function

    ' Runs a scenario (a Shared Sub of a test class) in a child process in dir; returns its exit code and output.
    Public Function Run(ByVal dir As String, ByVal testClass As Type, ByVal scenario As String, ParamArray settings() As String) As (ExitCode As Integer, Output As String)
        Dim info As New System.Diagnostics.ProcessStartInfo("mono", String.Join(" ", {"Diary.Tests.exe", testClass.Name, scenario}.Concat(settings.Select(Function(s) """" & s & """")))) With {
            .WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        info.EnvironmentVariables("HOME") = Path.Combine(dir, "home")
        info.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
        info.EnvironmentVariables.Remove("XDG_DATA_HOME")
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using child = System.Diagnostics.Process.Start(info)
            Dim errors = child.StandardError.ReadToEndAsync()
            Dim text = child.StandardOutput.ReadToEndAsync()
            If Not child.WaitForExit(90000) Then child.Kill()
            child.WaitForExit()
            Return (child.ExitCode, text.Result & errors.Result)
        End Using
    End Function

    Public Function Sql(ByVal dir As String, ByVal command As String, ParamArray values() As Object) As DataTable
        Using connection As New OdbcConnection("Driver=SQLite3;Database=" & Path.Combine(dir, "diary.mdb"))
            connection.Open()
            Dim cmd As New OdbcCommand(command, connection)
            For Each v In values
                cmd.Parameters.AddWithValue("p", v)
            Next
            Dim table As New DataTable
            Using reader = cmd.ExecuteReader
                table.Load(reader)
            End Using
            Return table
        End Using
    End Function
End Module
