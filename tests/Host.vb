<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's Form1 as My.Application does, on a host that stubs/host.sh prepared in a
''' registry and a Common Startup folder of the test run's own.
''' </summary>
Public Module Host
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "gsc-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly StartupFolder As String = Path.Combine(Root, "Startup")
    Public ReadOnly AppFolder As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)

    Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Root, "registry"))
        Dim script = Path.Combine(AppFolder, "..", "..", "..", "..", "stubs", "host.sh")
        Using setup = Process.Start(New ProcessStartInfo("sh", """" & script & """ """ & StartupFolder & """") With {.UseShellExecute = False})
            setup.WaitForExit()
        End Using
    End Sub

    ''' <summary>Starts Form1 with the given set.ini (and no other files of the program's).</summary>
    Public Function StartForm(Optional setIni As String = "") As Form1
        For Each name In {"set.ini", "tempItems.ini", "tempBlocked.ini", "hist.txt", "dwn.txt"}
            File.Delete(Path.Combine(AppFolder, name))
        Next
        File.WriteAllText(Path.Combine(AppFolder, "set.ini"), setIni)
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function
End Module
