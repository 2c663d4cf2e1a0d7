''' <summary>
''' Drives Form1's settings, tray, activation, update check, jump list and history through its
''' controls, each test on a fresh form from StartForm. Timer ticks and form events go through their
''' protected On methods with Raise, and message boxes are answered by Host's timer. Results are
''' read from labels, form properties, console output and the set.ini and hist.txt files that
''' StartForm clears first.
''' </summary>
Public Class HomeTests
    <Fact>
    Public Sub SettingsApplyAtOnceMarkUnsavedAndSave()
        Dim form = StartForm()
        form.XtraTabControl2.SelectedTabPageIndex = 2
        Assert.False(form.btnSetSave.Visible)
        ' One changed setting is enough to show the save button; the next three take effect on the
        ' form at once, before saving.
        form.KryptonComboBox3.SelectedIndex = 3
        Assert.True(form.btnSetSave.Visible)
        form.chbOnTop.Checked = True
        form.chbInTask.Checked = False
        form.numOpacity.Value = 50
        Assert.Equal("Stav nastavení: Neuložené změny", form.KryptonLabel24.Text)
        Assert.True(form.TopMost)
        Assert.False(form.ShowInTaskbar)
        Assert.Equal(0.5, form.Opacity, 2)
        form.btnSetSave.PerformClick()
        ' Combo index 3 is saved as StartTab=3 and Opacity 0.5 as Opac=50; \s+ matches either line
        ' ending between the keys.
        Assert.Matches("Opac=50\s+OnTop=True\s+OnTask=False\s+HideToSysTray=False\s+StartTab=3", ReadIni("set.ini"))
        Assert.Equal("Stav nastavení: Změny uloženy", form.KryptonLabel24.Text)
        Assert.False(form.btnSetSave.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub MinimisedWindowHidesToTrayAndTheIconBringsItBack()
        ' StartForm writes this as set.ini before the form loads, so hiding to the tray is on from
        ' the start.
        Dim form = StartForm("[General]" & vbCrLf & "HideToSysTray=True")
        form.WindowState = FormWindowState.Minimized
        ' Waits up to 2 s for the minimise to take; the result isn't checked here, the asserts
        ' below do that.
        Threading.SpinWait.SpinUntil(Function()
                                         Application.DoEvents()
                                         Return form.WindowState = FormWindowState.Minimized
                                     End Function, 2000)
        Raise(form, "OnDeactivate")
        Assert.True(form.niNotify.Visible)
        Assert.False(form.Visible)
        Raise(form.niNotify, "OnClick")
        Assert.False(form.niNotify.Visible)
        Assert.True(form.Visible)
        Assert.Equal(FormWindowState.Normal, form.WindowState)
        form.Close()
    End Sub

    <Fact>
    Public Sub OnlineActivationThatCannotDownloadSaysSoAndStaysUnactivated()
        Dim form = StartForm()
        form.btnAktivovat.PerformClick()
        Assert.Equal("Nepodařilo se stáhnout aktivační klíč. Na kartě o programu proveďte manuální aktivaci.", form.lblStavAktivace.Text)
        Assert.False(form.ProgressBar1.Visible)
        Assert.False(form.Enabled)
        Assert.DoesNotContain("[Activate]", ReadIni("set.ini"))
        form.Close()
    End Sub

    <Fact>
    Public Sub ManualActivationRejectsAWrongKeyAndBadInput()
        Dim form = StartForm()
        form.XtraTabControl2.SelectedTabPageIndex = 3
        form.tbActOverMail.Text = "jan.novak@example.cz"
        form.tbActOverKlic.Text = "12-3456-7890-1234"
        ' A key of the expected shape that does not match is answered on the label; the invalid
        ' e-mail below gets a message box instead.
        form.btnOverKlic.PerformClick()
        Assert.Equal("Chybný aktivační klíč", form.lblActOverKlice.Text)
        form.tbActOverMail.Text = "jan"
        Assert.Equal("Chyba ve vstupních datech. Překontrolujte je", AnswerMessage(AddressOf form.btnOverKlic.PerformClick))
        Assert.DoesNotContain("[Activate]", ReadIni("set.ini"))
        form.Close()
    End Sub

    <Fact>
    Public Sub NewerWebVersionShowsTheDownload()
        Dim form = StartForm()
        ' StartForm deletes dwn.txt, so each test sets the web version that the next tick reports.
        File.WriteAllText(Path.Combine(AppFolder, "dwn.txt"), "2.2")
        Raise(form.timKontrolaAktualizace, "OnTick")
        Assert.Equal("2.2", form.lblWebVerze.Text)
        Assert.True(form.btnStáhnouNovouVerzi.Visible)
        ' A newer version tints the update panel and puts an image on tab 0.
        Assert.Equal(Drawing.Color.FromArgb(255, 128, 255), form.panAktual.StateCommon.Back.Color1)
        Assert.NotNull(form.XtraTabControl2.TabPages(0).Image)
        form.btnStáhnouNovouVerzi.PerformClick()
        form.Close()
    End Sub

    <Fact>
    Public Sub SameOrOlderOrMissingWebVersionShowsNoDownload()
        Dim form = StartForm()
        For Each version In {"2.1", "2.0"}
            File.WriteAllText(Path.Combine(AppFolder, "dwn.txt"), version)
            Raise(form.timKontrolaAktualizace, "OnTick")
            Assert.Equal(version, form.lblWebVerze.Text)
            Assert.False(form.btnStáhnouNovouVerzi.Visible)
        Next
        File.Delete(Path.Combine(AppFolder, "dwn.txt"))
        Raise(form.timKontrolaAktualizace, "OnTick")
        Assert.Equal("Nepodařilo se zjistit, zkuste to prosím později", form.lblWebVerze.Text)
        Assert.Null(form.XtraTabControl2.TabPages(0).Image)
        form.Close()
    End Sub

    <Fact>
    Public Sub JumpListIsWrittenOnceAtStart()
        Dim form = StartForm()
        Dim output As New StringWriter()
        Dim standard = Console.Out
        ' The jump list here prints on Refresh, so what was written is read from Console.Out;
        ' Finally restores it even when the tick throws.
        Console.SetOut(output)
        Try
            form.timZápisJumplistu.Enabled = True
            Raise(form.timZápisJumplistu, "OnTick")
        Finally
            Console.SetOut(standard)
        End Try
        Assert.Matches("\[Úkoly\]\s+Aktivovat program: \S+ actme", output.ToString())
        Assert.Contains("[Online]", output.ToString())
        Assert.False(form.timZápisJumplistu.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub HistoryClearsSavesAndIsSavedOnClose()
        ' Written to hist.txt in UTF-16 before the form starts.
        Dim form = StartForm(history:="VYP: old")
        form.KryptonButton6.PerformClick()
        ' After clearing, the box holds one line starting with a non-space character, then a line
        ' of *; CRs are removed so either line ending matches.
        Assert.Matches("^\S.*\n\*\n$", form.rtbBox.Text.Replace(vbCr, ""))
        form.rtbBox.Text &= "ZAP: new"
        form.KryptonButton7.PerformClick()
        Assert.EndsWith("ZAP: new", File.ReadAllText(Path.Combine(AppFolder, "hist.txt")))
        form.rtbBox.Text &= " closed"
        ' Closing saves the history again without a button click.
        form.Close()
        Assert.EndsWith("ZAP: new closed", File.ReadAllText(Path.Combine(AppFolder, "hist.txt")))
    End Sub
End Class
