Imports Microsoft.Win32

Public Class ListTests
    ''' <summary>
    ''' Creates the subkey if needed, stores the string value under the given name, and returns that
    ''' name.
    ''' </summary>
    Private Shared Function SetRun(hive As RegistryKey, key As String, name As String, value As String) As String
        Using run = hive.CreateSubKey(key)
            run.SetValue(name, value)
        End Using
        Return name
    End Function

    Private Shared Function ShowStartupTab(form As Form1) As Form1
        ' Index 1 is the startup tab. DoEvents lets the selection handlers run before the caller
        ' asserts on the lists.
        form.XtraTabControl2.SelectedTabPageIndex = 1
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub ListsBothFoldersAndRunKeysWithCountsAndBlockedShare()
        ' Entries are created after the form starts, so they appear only because the list is
        ' filled when the tab is shown.
        Dim form = StartForm()
        File.WriteAllText(Path.Combine(StartupFolder, "a.lnk"), "")
        ' desktop.ini sits in the folder but must not be listed.
        File.WriteAllText(Path.Combine(StartupFolder, "desktop.ini"), "")
        ' The folder with a "-" suffix holds blocked shortcuts, just as RunKey & "-" holds blocked
        ' run values.
        File.WriteAllText(Path.Combine(StartupFolder & "-", "b.lnk"), "")
        SetRun(Registry.LocalMachine, RunKey, "Machine", "/bin/true")
        SetRun(Registry.CurrentUser, RunKey, "User", "/bin/true")
        SetRun(Registry.CurrentUser, RunKey & "-", "UserOff", "/bin/true")
        ShowStartupTab(form)
        Assert.Equal({"a.lnk", "Machine", "User"}, form.lbSeznam.Items.Cast(Of String)().OrderBy(Function(n) n).ToArray())
        Assert.Equal({"b.lnk", "UserOff"}, form.lbBlocked.Items.Cast(Of String)().OrderBy(Function(n) n).ToArray())
        ' The three enabled entries are a.lnk, Machine and User. The two blocked ones are b.lnk
        ' and UserOff.
        Assert.Equal("3 povolených programů", form.lblPovolené.Text)
        Assert.Equal("2 blokovaných programů", form.lblBlokované.Text)
        ' This is the blocked share as a whole percentage: 2 blocked of 3 + 2 entries gives 40.
        Assert.Equal("40", form.pbStatistika.Text)
        ' Both counts are stored in set.ini, with BItems written before AItems.
        Assert.Matches("BItems=2\s+AItems=3", ReadIni("set.ini"))
        form.Close()
    End Sub

    <Fact>
    Public Sub EmptyListHasNoBlockedShare()
        Dim form = ShowStartupTab(StartForm())
        Assert.Equal("0 povolených programů", form.lblPovolené.Text)
        ' With no entries at all, the share shows 0 instead of failing on a zero total.
        Assert.Equal("0", form.pbStatistika.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub EnabledShortcutShowsItsTargetIconAndAllowsDisable()
        Dim target = Path.Combine(Root, "tool.sh")
        File.WriteAllText(target, "")
        Dim form = StartForm()
        WriteShortcut(Path.Combine(StartupFolder, "tool.lnk"), target)
        ShowStartupTab(form).lbSeznam.SelectedItem = "tool.lnk"
        Assert.Equal("tool.lnk", form.lblNázev.Text)
        Assert.Equal(target, form.lblFullPath.Text)
        Assert.NotNull(form.PictureBox3.Image)
        ' A shortcut in the enabled startup folder checks chbFA and chbUnBlocked.
        Assert.True(form.chbFA.Checked And form.chbUnBlocked.Checked)
        Assert.True(form.btnZakázat.Enabled)
        Assert.False(form.btnPovolit.Enabled)

        ' The source and state buttons only show the entry's state: a click puts it back.
        Raise(form.chbRA, "OnClick")
        Raise(form.chbBlocked, "OnClick")
        Assert.True(form.chbFA.Checked And form.chbUnBlocked.Checked)
        Assert.False(form.chbRA.Checked Or form.chbBlocked.Checked)
        form.Close()
    End Sub

    <Fact>
    Public Sub BlockedRunValueShowsItsCommandAndProgramIconAndAllowsEnable()
        Dim program = Path.Combine(Root, "tool.sh")
        File.WriteAllText(program, "")
        Dim form = StartForm()
        ' The stored command quotes the program and adds an argument. The label shows the whole
        ' command, while the icon needs the program path taken from inside the quotes.
        SetRun(Registry.CurrentUser, RunKey & "-", "Off", """" & program & """ -x")
        ShowStartupTab(form).lbBlocked.SelectedItem = "Off"
        Assert.Equal("""" & program & """ -x", form.lblFullPath.Text)
        Assert.NotNull(form.PictureBox3.Image)
        ' A blocked value under the current user's RunKey & "-" checks chbRC and chbBlocked.
        Assert.True(form.chbRC.Checked And form.chbBlocked.Checked)
        Assert.True(form.btnPovolit.Enabled)
        Assert.False(form.btnZakázat.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub BlockingAFolderEntryMovesItAndLogsIt()
        Dim form = StartForm()
        File.WriteAllText(Path.Combine(StartupFolder, "a.lnk"), "")
        ShowStartupTab(form).lbSeznam.SelectedItem = "a.lnk"
        ' Disabling moves the file into the "-" folder and logs a line starting with "VYP:".
        form.btnZakázat.PerformClick()
        Assert.True(File.Exists(Path.Combine(StartupFolder & "-", "a.lnk")))
        Assert.False(File.Exists(Path.Combine(StartupFolder, "a.lnk")))
        Assert.Contains("VYP: a.lnk", form.rtbBox.Text)
        Assert.Equal({"a.lnk"}, form.lbBlocked.Items.Cast(Of String)())
        form.Close()
    End Sub

    <Fact>
    Public Sub BlockingARunValueShowsItsProgramIconAndMovesItToRunMinus()
        Dim program = Path.Combine(Root, "tool.sh")
        File.WriteAllText(program, "")
        Dim form = StartForm()
        SetRun(Registry.LocalMachine, RunKey, "Machine", """" & program & """ -m")
        ShowStartupTab(form).lbSeznam.SelectedItem = "Machine"
        Assert.NotNull(form.PictureBox3.Image)
        form.btnZakázat.PerformClick()
        ' The value leaves the Run key and appears under the same name, with unchanged data, in
        ' RunKey & "-".
        Assert.Null(Registry.LocalMachine.OpenSubKey(RunKey).GetValue("Machine"))
        Assert.Equal("""" & program & """ -m", Registry.LocalMachine.OpenSubKey(RunKey & "-").GetValue("Machine"))
        ' Both lists are refilled after the move, so the entry shows as blocked and the enabled
        ' list is empty.
        Assert.Equal({"Machine"}, form.lbBlocked.Items.Cast(Of String)())
        Assert.Empty(form.lbSeznam.Items)
        form.Close()
    End Sub

    <Fact>
    Public Sub UnblockingNeedsActivationAndChangesNothing()
        Dim form = StartForm()
        File.WriteAllText(Path.Combine(StartupFolder & "-", "b.lnk"), "")
        ShowStartupTab(form).lbBlocked.SelectedItem = "b.lnk"
        ' Enabling is refused with this message. The file stays blocked and no "ZAP:" line is
        ' logged.
        Assert.Equal("Tato akce vyžaduje aktivaci", AnswerMessage(AddressOf form.btnPovolit.PerformClick))
        Assert.True(File.Exists(Path.Combine(StartupFolder & "-", "b.lnk")))
        Assert.DoesNotContain("ZAP:", form.rtbBox.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub StartRunsTheSelectedFolderEntry()
        Dim marker = Path.Combine(Root, "started")
        File.Delete(marker)
        Dim form = ShowStartupTab(StartForm())
        ' With nothing selected, the start button only reports that no program was chosen.
        Assert.Equal("Nebyl vybrán program pro spuštění", AnswerMessage(AddressOf form.KryptonButton5.PerformClick))
        ' The script creates the marker file. chmod makes it executable because the entry is
        ' started directly.
        File.WriteAllText(Path.Combine(StartupFolder, "run.sh"), "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(StartupFolder, "run.sh")).WaitForExit()
        ' KryptonButton4 reloads the list, so run.sh, created after the tab was shown, can be
        ' selected.
        form.KryptonButton4.PerformClick()
        form.lbSeznam.SelectedItem = "run.sh"
        form.KryptonButton5.PerformClick()
        ' The program starts without being awaited, so the test polls for the marker for up to
        ' 5000 ms.
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.Exists(marker), 5000))
        form.Close()
    End Sub

    <Fact>
    Public Sub StartSplitsARunValueIntoProgramAndArguments()
        Dim markers = {Path.Combine(Root, "first"), Path.Combine(Root, "second")}
        Array.ForEach(markers, AddressOf File.Delete)
        Dim form = StartForm()
        ' The quoted part is the program, and the space-separated rest becomes its arguments. Both
        ' marker files appearing shows that both arguments were passed.
        SetRun(Registry.CurrentUser, RunKey, "Touch", """/usr/bin/touch"" " & String.Join(" ", markers))
        ShowStartupTab(form).lbSeznam.SelectedItem = "Touch"
        form.KryptonButton5.PerformClick()
        Assert.True(Threading.SpinWait.SpinUntil(Function() markers.All(AddressOf File.Exists), 5000))
        form.Close()
    End Sub
End Class
