Public Class StartTests
    <Fact>
    Public Sub StartRestoresWindowFromSetIni()
        Dim form = StartForm("[General]" & vbCrLf & "LocX=40" & vbCrLf & "LocY=30" & vbCrLf & "SizX=700" & vbCrLf & "SizY=500" & vbCrLf &
                             "Opac=80" & vbCrLf & "OnTop=True" & vbCrLf & "StartTab=2" & vbCrLf & "[GeneralP1]" & vbCrLf & "PanV=250")
        Assert.Equal(New Drawing.Point(40, 30), form.Location)
        Assert.Equal(New Drawing.Size(700, 500), form.Size)
        Assert.Equal(0.8, form.Opacity, 2)
        Assert.True(form.TopMost)
        Assert.Equal(2, form.XtraTabControl2.SelectedTabPageIndex)
        Assert.Equal(250, form.SplitContainer1.SplitterDistance)
        form.Close()
    End Sub
End Class
