'Test runner and helpers: runs each Public Sub of the modules named *Tests on this thread, against the
'server stand-in started in this process, and prints "N passed, N failed". Message boxes are closed as
'they open and their texts kept in Messages; OnDialog queues what to do in the next form of a type that
'opens. A test whose path ends the program (End) runs its Private Sub in a child process: RunChild.
Imports System.Reflection

Module Harness
    Public Const Root As String = "http://localhost:8357/"
    Public ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Handlers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private WithEvents Ticker As New Timer With {.Interval = 100}
    Private TickError As Exception

    Declare Sub _exit Lib "libc" (ByVal status As Integer)

    Function Main(ByVal args As String()) As Integer
        'At exit (End included) Mono finalizes the forms left undisposed and fails on their fonts: leave at once
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() _exit(Environment.ExitCode)
        MakeUrlHandler()
        If args.Length = 1 Then
            Reset()
            Dim parts = args(0).Split("."c)
            GetType(Harness).Assembly.GetType("HDM350.Tests." & parts(0)).GetMethod(parts(1), BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
            Return 0
        End If
        HDM350Server.Server.Start(Root, Path.Combine(Bin, "data"))
        Dim passed = 0, failed = 0
        For Each t In GetType(Harness).Assembly.GetTypes().Where(Function(x) x.Name.EndsWith("Tests"))
            For Each m In t.GetMethods(BindingFlags.Public Or BindingFlags.Static)
                Reset()
                Try
                    m.Invoke(Nothing, Nothing)
                    If TickError IsNot Nothing Then Throw New TargetInvocationException(TickError)
                    passed += 1
                    Console.WriteLine("ok   " & t.Name & "." & m.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & ex.InnerException.ToString())
                End Try
                For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                    f.Dispose()
                Next
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Environment.ExitCode = If(failed = 0, 0, 1)
        Return Environment.ExitCode
    End Function

    'The program's settings for a test: _DEVELOP against the stand-in, the device stand-in in this folder
    Private Sub Reset()
        Messages.Clear()
        Handlers.Clear()
        TickError = Nothing
        EnvSwitch = _APP_ENV._DEVELOP
        DevRoot = Root
        HonRoot = Root
        DocRoot = Root
        DRAVIRIA_SERVER = Root & "hdm350/"
        USB_TPBOX_DRIVE = ""
        gExit = False
        Ticker.Start()
    End Sub

    'Stand-in for the desktop's URL handler, as the README's start makes it
    Private Sub MakeUrlHandler()
        Dim dir = Path.Combine(Path.GetTempPath(), "hdm350-urls")
        MakeScript(Path.Combine(dir, "https:/www.vendor.example/hdm_bin/privacy_docs.pdf"), "echo ""$0"" >> """ & Bin & "opened-urls.txt""")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    'An executable shell script that runs the line given (the stand-ins that the README's start lays)
    Public Sub MakeScript(ByVal file As String, ByVal line As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & line & vbLf)
        Process.Start("chmod", "+x """ & file & """").WaitForExit()
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Console.WriteLine("  message: " & text)
                Messages.Add(text)
                f.Close()
            ElseIf Handlers.Count > 0 AndAlso f.Visible AndAlso Handlers(0).Key.IsInstanceOfType(f) Then
                Dim action = Handlers(0).Value
                Handlers.RemoveAt(0)
                'Run from the message loop, not in the tick, so that the timer goes on in the dialogs it opens
                f.BeginInvoke(New MethodInvoker(
                    Sub()
                        Try
                            action(f)
                        Catch ex As Exception
                            TickError = ex
                            f.Close()
                        End Try
                    End Sub))
            End If
        Next
    End Sub

    'What to do in the next form of type T that opens
    Public Sub OnDialog(Of T As Form)(ByVal action As Action(Of T))
        Handlers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) action(CType(f, T))))
    End Sub

    'Runs Module.PrivateSub in a child process (the program may End there); returns what it printed
    Public Function RunChild(ByVal name As String) As String
        Dim psi As New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """ " & name)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p = Process.Start(psi)
            If Not p.WaitForExit(60000) Then p.Kill()
            Dim output = p.StandardOutput.ReadToEnd()
            Console.Write(output)
            Expect(0, p.ExitCode, name & " exit code")
            Return output
        End Using
    End Function

    'The device stand-in: pass.ini in the program's folder, as _DEVELOP reads it
    Public Sub UseUnit(ByVal serial As String, Optional ByVal pass As String = "AB12CD34")
        File.WriteAllText(Path.Combine(Bin, "pass.ini"), "serial=" & serial & vbCrLf & "pass=" & pass & vbCrLf)
    End Sub

    'Registers the unit and a user on the stand-in through http_mod
    Public Sub RegisterUser(ByVal serial As String, ByVal comName As String)
        HDM350Info = New HDM350_INFO With {.Serial = serial, .Pass = "AB12CD34"}
        Expect(True, checkMachineRegist(), "machine registration")
        Dim ui As New UserInfo With {.ComName = comName, .Tel = "03-1234-5678", .BuyPlace = "販売店"}
        Expect(True, RegistUserInfo(ui, False), "user registration")
    End Sub

    'MainForm started for the unit of a registered user
    Public Function StartMainForm(ByVal serial As String, ByVal comName As String) As MainForm
        UseUnit(serial)
        RegisterUser(serial, comName)
        Dim f As New MainForm()
        f.Show()
        Return f
    End Function

    'Waits up to 10 s for what another thread or process does
    Public Sub WaitUntil(ByVal done As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(10)
        While Not done() AndAlso Date.Now < until
            Threading.Thread.Sleep(100)
        End While
    End Sub

    Public Sub Expect(ByVal expected As Object, ByVal actual As Object, Optional ByVal what As String = "")
        If Not Object.Equals(expected, actual) Then
            Throw New Exception(what & " expected <" & CStr(expected) & "> but was <" & CStr(actual) & ">")
        End If
    End Sub
End Module
