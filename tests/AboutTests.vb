''' <summary>
''' Tests the links on tab 3 and the loading of tab 1, each on a fresh Form1 from StartForm, with
''' message boxes answered by Host's timer.
''' </summary>
Public Class AboutTests
    <Fact>
    Public Sub LinksOpenNothingWhereNoProgramIsAssociatedAndTheMailLinkSaysSo()
        Dim form = StartForm()
        form.XtraTabControl2.SelectedTabPageIndex = 3
        ' AnswerMessage gives Nothing when neither click showed a message box.
        Assert.Null(AnswerMessage(Sub()
                                      form.KryptonButton1.PerformClick()
                                      form.KryptonButton3.PerformClick()
                                  End Sub))
        Assert.Equal("Nelze spustit asociovaný program pro příkaz ""mailto:""", AnswerMessage(AddressOf form.KryptonButton2.PerformClick))
        form.Close()
    End Sub

    <Fact>
    Public Sub StartupTabLoadsTheNewsPage()
        Dim form = StartForm()
        Dim navigated = False
        ' Counts only a completion without error; SpinUntil gives up after 5000 ms, failing the
        ' assert.
        AddHandler form.bgwLoadWeb.RunWorkerCompleted, Sub(sender, e) navigated = e.Error Is Nothing
        form.XtraTabControl2.SelectedTabPageIndex = 1
        ' Mono's WebBrowser has no engine on Debian: the page is asked for, and nothing is shown.
        Assert.True(Threading.SpinWait.SpinUntil(Function()
                                                     Application.DoEvents()
                                                     Return navigated
                                                 End Function, 5000))
        form.Close()
    End Sub
End Class
