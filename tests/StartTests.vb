''' <summary>
''' Checks what Form1 does at start and close, driven by the set.ini text each test passes to
''' StartForm. Window placement, opacity, flags, the chosen tab and the splitter are restored, and
''' an off-screen position is reset to 0,0 with a warning. Start also increments the start counter,
''' shows the enabled share, prepends to the history log, and keeps the unactivated window disabled
''' until a timer runs a progress bar past 99. Closing writes the geometry back to set.ini unless
''' the window looks snapped.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartRestoresWindowFromSetIni()
        Dim form = StartForm("[General]" & vbCrLf & "LocX=40" & vbCrLf & "LocY=30" & vbCrLf & "SizX=700" & vbCrLf & "SizY=500" & vbCrLf &
                             "Opac=80" & vbCrLf & "OnTop=True" & vbCrLf & "OnTask=False" & vbCrLf & "HideToSysTray=True" & vbCrLf &
                             "StartTab=2" & vbCrLf & "[GeneralP1]" & vbCrLf & "PanV=250")
        Assert.Equal(New Drawing.Point(40, 30), form.Location)
        Assert.Equal(New Drawing.Size(700, 500), form.Size)
        ' Opac is a percentage, so 80 becomes an opacity of 0.8, compared to two decimal places.
        Assert.Equal(0.8, form.Opacity, 2)
        Assert.True(form.TopMost)
        Assert.False(form.ShowInTaskbar)
        Assert.True(form.chbHideToSysTray.Checked)
        Assert.Equal(2, form.KryptonComboBox3.SelectedIndex)
        Assert.Equal(0, form.XtraTabControl2.SelectedTabPageIndex) ' the unactivated program opens on Home
        Assert.Equal(250, form.SplitContainer1.SplitterDistance)
        form.Close()
    End Sub

    <Fact>
    Public Sub PositionOffTheScreenIsResetWithAWarning()
        Dim form As Form1 = Nothing
        ' The form is assigned inside the lambda because the warning appears while the form is
        ' starting.
        Dim message = AnswerMessage(Sub() form = StartForm("[General]" & vbCrLf & "LocX=-500" & vbCrLf & "LocY=40"))
        Assert.Contains("pozice byla resetována", message)
        Assert.Equal(New Drawing.Point(0, 0), form.Location)
        form.Close()
    End Sub

    <Fact>
    Public Sub StartChecksCountsAndHoldsTheUnactivatedWindow()
        Dim form = StartForm("[Stat]" & vbCrLf & "StSum=4" & vbCrLf & "StLast=1.1.2026" & vbCrLf & "AItems=9" & vbCrLf & "BItems=3", waitForWindow:=False, history:="1.1.2026" & vbNewLine & "*" & vbNewLine & "VYP: old")
        ' StSum=4 becomes 5 on this start and is written back to set.ini.
        Assert.Equal("5", form.lblStatSumStart.Text)
        Assert.Equal("1.1.2026", form.lblStatLastStart.Text)
        Assert.Contains("StSum=5", ReadIni("set.ini"))
        ' This is the enabled share: AItems=9 of 9 + 3 items gives 75%.
        Assert.Equal("75%", form.lblPoměr.Text)
        Assert.Equal("2.1", form.lblPcVerze.Text)
        Assert.True(form.XtraTabControl2.TabPages(1).PageEnabled)
        ' A new entry line and "*" are prepended. The earlier history's "*" separator now reads
        ' "-----".
        Assert.Matches("^\S.*\n\*\n1\.1\.2026\n-----\nVYP: old", form.rtbBox.Text.Replace(vbCr, ""))

        Assert.False(form.Enabled)
        ' ProgressBar1's text is compared as a number, and the form stays disabled through 99.
        While form.ProgressBar1.Text < 99
            Raise(form.timNeaktivováno, "OnTick")
        End While
        Assert.False(form.Enabled)
        ' One more tick past 99 enables the form and stops the timer.
        Raise(form.timNeaktivováno, "OnTick")
        Assert.True(form.Enabled)
        Assert.False(form.timNeaktivováno.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub ClosingSavesPositionSizeAndSplitterUnlessSnapped()
        Dim form = StartForm()
        form.Location = New Drawing.Point(33, 44)
        form.Size = New Drawing.Size(720, 510)
        form.SplitContainer1.SplitterDistance = 230
        form.Close()
        Dim saved = ReadIni("set.ini")
        Assert.Contains("LocX=33", saved)
        Assert.Contains("SizY=510", saved)
        Assert.Contains("PanV=230", saved)

        form = StartForm()
        ' A width of exactly half the working area counts as snapped, so closing writes no LocX.
        form.Size = New Drawing.Size(Screen.PrimaryScreen.WorkingArea.Width \ 2, 500)
        form.Close()
        Assert.DoesNotContain("LocX", ReadIni("set.ini"))
    End Sub
End Class
