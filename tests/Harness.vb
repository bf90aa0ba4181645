Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Runtime.InteropServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs Form1 as the program does, on a thread of its own that pumps its messages. Key presses
''' reach the user32 stand-in on its standard input, and what it prints is read from standard output.
''' </summary>
Module Harness
    Private Declare Function pipe Lib "libc" (<Out> ByVal fds As Integer()) As Integer
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function read Lib "libc" (ByVal fd As Integer, <Out> ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
    Private Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr

    ''' <summary>Finds the private members of Form1 and of the controls that tests reach into.</summary>
    Public Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Public ReadOnly Cars As String() = {"UF1", "XFG", "XRG", "LX4", "LX6", "RB4", "FXO", "XRT", "RAC", "FZ5", "UFR", "XFR", "FXR", "XRR", "FZR", "MRT", "FBM", "FOX", "FO8"}
    Public ReadOnly SettingsPath As String = Path.Combine(Application.StartupPath, "settings.ini")
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly keyboard As Integer = TypedKeys()
    Private port As Integer = 35600

    ''' <summary>The stand-in reads typed keys from standard input, which here is a pipe.</summary>
    Private Function TypedKeys() As Integer
        Dim fds(1) As Integer
        pipe(fds)
        dup2(fds(0), 0)
        Return fds(1)
    End Function

    Public Sub Press(ByVal key As Keys)
        Dim line = Text.Encoding.ASCII.GetBytes(CInt(key) & vbLf)
        write(keyboard, line, New IntPtr(line.Length))
    End Sub

    ''' <summary>
    ''' Writes settings.ini as SaveTextToFile lays it out: each car "0,0,7100,7500" but those changed
    ''' as "XRT=1,1,7100,7500", then "170,3,8,PORT,3" (or "Last=...") with a port of its own.
    ''' </summary>
    Public Function WriteSettings(ByVal ParamArray changes As String()) As Integer
        port += 1
        Dim lines = Cars.Select(Function(car) "0,0,7100,7500").Concat({"170,3,8,PORT,3"}).ToList()
        For Each change In changes
            Dim parts = change.Split("="c)
            Dim index = Array.IndexOf(Cars, parts(0))
            lines(If(index < 0, Cars.Length, index)) = parts(1)
        Next
        File.WriteAllLines(SettingsPath, lines.Select(Function(line) line.Replace("PORT", port)))
        Return port
    End Function

    ''' <summary>Runs the steps with a started Form1 on a UI thread of their own.</summary>
    Public Sub WithForm(ByVal steps As Action(Of Form1))
        Dim failure As Exception = Nothing
        Dim ui As New Thread(
            Sub()
                Try
                    Dim form = Start()
                    Try
                        steps(form)
                    Finally
                        form.Dispose()
                    End Try
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Makes and shows Form1, noting and closing each message box that it opens.</summary>
    Private Function Start() As Form1
        Messages.Clear()
        Dim watcher As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler watcher.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    Messages.Add(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
                    box.Close()
                Next
            End Sub
        watcher.Start()
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ''' <summary>Pumps messages, as the program's loop does, until the condition holds or time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim clock = Stopwatch.StartNew()
        Do Until condition() OrElse clock.Elapsed.TotalSeconds > seconds
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>What the user32 stand-in prints while the steps run.</summary>
    Public Function StandIn(ByVal steps As Action) As String
        Dim fds(1) As Integer
        pipe(fds)
        Dim saved = dup(1)
        dup2(fds(1), 1)
        close(fds(1))
        Try
            steps()
        Finally
            dup2(saved, 1)
            close(saved)
        End Try
        Dim said As New Text.StringBuilder
        Dim buffer(4095) As Byte
        Dim count As Integer = read(fds(0), buffer, New IntPtr(buffer.Length))
        Do While count > 0
            said.Append(Text.Encoding.ASCII.GetString(buffer, 0, count))
            count = read(fds(0), buffer, New IntPtr(buffer.Length))
        Loop
        close(fds(0))
        Return said.ToString()
    End Function

    ''' <summary>Runs WithForm's steps while the game's stand-in sends to the port of these settings.</summary>
    Public Sub WithGame(ByVal steps As Action(Of Form1, Process), ByVal ParamArray settings As String())
        Dim game = StartGame(WriteSettings(settings))
        Try
            WithForm(Sub(form) steps(form, game))
        Finally
            If Not game.HasExited Then game.Kill()
        End Try
    End Sub

    ''' <summary>Starts the game's stand-in; each "CAR RPM" line on its input goes to the port.</summary>
    Public Function StartGame(ByVal port As Integer) As Process
        Dim game = Process.Start(New ProcessStartInfo(Path.Combine(Application.StartupPath, "LFS"), port) With {.UseShellExecute = False, .RedirectStandardInput = True})
        game.StandardInput.AutoFlush = True
        Return game
    End Function

    Public Function Field(ByVal form As Form1, ByVal name As String) As Object
        Return GetType(Form1).GetField(name, Hidden).GetValue(form)
    End Function

    Public Sub SetField(ByVal form As Form1, ByVal name As String, ByVal value As Object)
        GetType(Form1).GetField(name, Hidden).SetValue(form, value)
    End Sub

    ''' <summary>Calls a private handler such as Timer5_Tick, as its timer or control would.</summary>
    Public Sub Raise(ByVal form As Form1, ByVal handler As String)
        GetType(Form1).GetMethod(handler, Hidden).Invoke(form, {form, EventArgs.Empty})
    End Sub
End Module
