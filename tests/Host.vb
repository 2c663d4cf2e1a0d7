Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's Form1 as My.Application does, on a host that stubs/host.sh prepared in a
''' registry and a Common Startup folder of the test run's own.
''' </summary>
Public Module Host
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "gsc-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly StartupFolder As String = Path.Combine(Root, "Startup")
    Public ReadOnly AppFolder As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
    Private answerer As Timer
    Private message As String
    Public Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Root, "registry"))
        ' Mono hands the pointer's moves to windows of forms that a test already closed; unhandled,
        ' the disposed form's error would end every open form. Any other error fails the test.
        AddHandler Application.ThreadException, Sub(sender, e)
                                                    If TypeOf e.Exception IsNot ObjectDisposedException Then Throw e.Exception
                                                End Sub
        Dim script = Path.Combine(AppFolder, "..", "..", "..", "..", "stubs", "host.sh")
        Using setup = Process.Start(New ProcessStartInfo("sh", """" & script & """ """ & StartupFolder & """") With {.UseShellExecute = False})
            setup.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' Starts Form1 with the given set.ini and history and no other files of the program's, on a host with no
    ''' entries. Unless told not to, it waits as a user does while the unactivated program holds the
    ''' window disabled.
    ''' </summary>
    Public Function StartForm(Optional setIni As String = "", Optional waitForWindow As Boolean = True, Optional history As String = "") As Form1
        For Each name In {"set.ini", "tempItems.ini", "tempBlocked.ini", "hist.txt", "dwn.txt"}
            File.Delete(Path.Combine(AppFolder, name))
        Next
        For Each folder In {StartupFolder, StartupFolder & "-"}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
            Directory.CreateDirectory(folder)
        Next
        For Each hive In {Registry.LocalMachine, Registry.CurrentUser}
            For Each key In {RunKey, RunKey & "-"}
                Using run = hive.CreateSubKey(key)
                    For Each value In run.GetValueNames()
                        run.DeleteValue(value)
                    Next
                End Using
            Next
        Next
        File.WriteAllText(Path.Combine(AppFolder, "set.ini"), setIni)
        If history <> "" Then File.WriteAllText(Path.Combine(AppFolder, "hist.txt"), history, Text.Encoding.Unicode)
        answerer?.Dispose()
        answerer = New Timer With {.Interval = 50}
        AddHandler answerer.Tick, AddressOf AnswerOpenMessage
        answerer.Start()
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        While form.bgwActDateDown.IsBusy
            Application.DoEvents()
        End While
        While waitForWindow AndAlso form.timNeaktivováno.Enabled
            Raise(form.timNeaktivováno, "OnTick")
        End While
        Return form
    End Function

    Public Function ReadIni(name As String) As String
        Return File.ReadAllText(Path.Combine(AppFolder, name))
    End Function

    ''' <summary>Runs the action; returns the text of the message box it showed, or Nothing.</summary>
    Public Function AnswerMessage(action As Action) As String
        message = Nothing
        action()
        Return message
    End Function

    ''' <summary>Answers any open message box as a user would, with its last button, and keeps its text.</summary>
    Private Sub AnswerOpenMessage(sender As Object, e As EventArgs)
        For Each box In Application.OpenForms.Cast(Of Form)().ToArray()
            Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text Is Nothing Then Continue For
            message = text.GetValue(box)
            Dim buttons = CType(box.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box), Button())
            buttons.Last(Function(b) b IsNot Nothing).PerformClick()
        Next
    End Sub

    ''' <summary>Raises a timer's Tick or a form's event as Windows Forms does, through its protected On method.</summary>
    Public Sub Raise(target As Object, onMethod As String)
        Dim method = target.GetType().GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance)
        method.Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Writes a shell link (.lnk) whose LinkInfo holds the target as its local base path.</summary>
    Public Sub WriteShortcut(path As String, target As String)
        Dim link As New List(Of Byte)
        link.AddRange(BitConverter.GetBytes(&H4C))
        link.AddRange(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray())
        link.AddRange(BitConverter.GetBytes(&H2))
        link.AddRange(New Byte(&H4C - link.Count - 1) {})
        Dim base = Text.Encoding.Default.GetBytes(target & vbNullChar)
        For Each field In {28 + base.Length + 1, 28, 1, 0, 28, 0, 28 + base.Length}
            link.AddRange(BitConverter.GetBytes(field))
        Next
        link.AddRange(base)
        link.Add(0)
        File.WriteAllBytes(path, link.ToArray())
    End Sub
End Module
