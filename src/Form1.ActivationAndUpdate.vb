Imports Microsoft.WindowsAPICodePack.Shell
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports System.ComponentModel
Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Runs when the form is first shown, and again from btnOverKlic_Click after a new key is
    ''' saved. A rerun repeats every step below, so the start count goes up again, StLast is
    ''' rewritten, a new download starts and another history header is added.
    ''' </summary>
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Checks that the program folder is writable by creating a folder named after the
            ' current month number and deleting it at once. If either call fails, the user is
            ' warned, and tab pages 1 and 2 and the key entry panel are disabled.
            My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & Now.Month)
            My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath & "\" & Now.Month, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
            Dim xxWEB = KryptonMessageBox.Show("Chyba 53/001- Přístup odepřen" & vbNewLine & "Chcete otevřít webovou stránku s řešením chyby?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If xxWEB = Windows.Forms.DialogResult.Yes Then
                ' If the page cannot be opened, the error is ignored.
                Try : Process.Start("http://software.example/Errors.html") : Catch : End Try
            End If
            XtraTabControl2.TabPages(1).PageEnabled = False
            XtraTabControl2.TabPages(2).PageEnabled = False
            PanActZadávání.Enabled = False
        End Try

        Try
            ' Any failure to create this folder is ignored.
            My.Computer.FileSystem.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\raldaTro")
        Catch : End Try

        ' The stored start count defaults to 0, so the first start shows 1.
        Dim xxSumStart As Integer = ini.ReadInteger("Stat", "StSum", 0)
        xxSumStart = xxSumStart + 1
        ini.Write("Stat", "StSum", xxSumStart)
        lblStatSumStart.Text = xxSumStart

        ' The previous start time is read before the current time is written, so the label shows
        ' the last start, or "-?-" on the first run.
        lblStatLastStart.Text = ini.ReadString("Stat", "StLast", "-?-")
        ini.Write("Stat", "StLast", Now)

        ' The worker downloads the version file into dwn.txt. timKontrolaAktualizace_Tick reads
        ' that file later.
        bgwActDateDown.RunWorkerAsync()

        lblPcVerze.Text = pcverze

        ' If no key is stored, whatever is in the key box is checked instead.
        Dim xxactDocOverKlic As String = ini.ReadString("Activate", "Key", tbActOverKlic.Text)

        Try

            ' Key decoding: the dashes are removed, the first two digits are the divisor, and the
            ' remaining digits are divided by it. For example, 03 followed by 370370370369 gives
            ' 123456790123.
            xxactDocOverKlic = xxactDocOverKlic.Replace("-", "")
            xxactDocOverKlic = Int(xxactDocOverKlic.Remove(0, 2)) / Int(xxactDocOverKlic.Substring(0, 2))
            ' A quotient of 9 to 11 characters is padded with leading zeros to 12. A shorter one
            ' is not padded, so the Substring below throws and the Catch treats the program as not
            ' activated.
            If xxactDocOverKlic.Length = 11 Then
                xxactDocOverKlic = "0" & xxactDocOverKlic
            ElseIf xxactDocOverKlic.Length = 10 Then
                xxactDocOverKlic = "00" & xxactDocOverKlic
            ElseIf xxactDocOverKlic.Length = 9 Then
                xxactDocOverKlic = "000" & xxactDocOverKlic
            End If

            ' The last four of the 12 characters identify the program. In the example above this
            ' is "0123".
            xxactDocOverKlic = xxactDocOverKlic.Substring(8, 4)

            ' Either the program's own code or "9999" activates it here.
            If xxactDocOverKlic = oznaceniprogramu Or xxactDocOverKlic = "9999" Then
                aktivováno = True
                lblStavAktivace.Text = "Program je aktivován. Omezení jsou deaktivována."
                btnAktivovat.Visible = False
                ProgressBar1.Visible = False
                panAktiv.StateCommon.Back.Color1 = Drawing.Color.FromArgb(191, 210, 234)
                Refresh()
            Else
                panAktiv.StateCommon.Back.Color1 = Drawing.Color.FromArgb(255, 128, 255)
                Refresh()
                timNeaktivováno.Enabled = True
                Me.Enabled = False
            End If

        Catch ex As Exception
            panAktiv.StateCommon.Back.Color1 = Drawing.Color.FromArgb(255, 128, 255)
            Refresh()
            timNeaktivováno.Enabled = True
            Me.Enabled = False
        End Try

        If aktivováno = False Then
            Me.XtraTabControl2.SelectedTabPageIndex = 0
        End If

        Dim CommandInputConst As String = ""
        Dim CommandInputArgTmp As String = ""
        ' CommandInputConst is empty, so every argument matches and is kept whole. CommandInputArg
        ' ends up as the last command-line argument, or "" when there are none.
        For Each xxKeyA As String In My.Application.CommandLineArgs
            If xxKeyA.ToLower.StartsWith(CommandInputConst) Then
                CommandInputArgTmp = xxKeyA.Remove(0, CommandInputConst.Length)
            End If
        Next
        CommandInputArg = CommandInputArgTmp
        If CommandInputArg = "actme" Then
        End If

        ' Resets the settings status so that no unsaved changes are shown.
        KryptonLabel24.Text = "Stav nastavení: Žádné změny"
        panSetZměny.StateCommon.Back.Color1 = Drawing.Color.FromArgb(244, 244, 244)
        btnSetSave.Visible = False
        Me.Refresh()


        Try
            ' Creates the Run- keys that the enable and disable handlers open for writing.
            ' CreateSubKey returns the key if it already exists. Both calls share one Try, so a
            ' failure on the machine key skips the user key as well.
            My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", True).CreateSubKey("Run-")
            My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", True).CreateSubKey("Run-")
        Catch ex As Exception
        End Try

        ' The flag is cleared right after the page is requested, so the counter is hit once for
        ' each time the flag is set to "1".
        If ini.ReadString("Set", "SPoint", "0") = "1" Then
            nwebbrowser.Url = New System.Uri("http://www.blueboard.cz/dcounter.php?hid=YOUR_STARTS_COUNTER_ID&down=true&url=http://software.example/aktual/sendPoint/gsc201")
            ini.Write("Set", "SPoint", "0") '' Přidáme na bludisku jeden guláš
        End If

        Try
            ' If the history file is missing or unreadable, the history starts empty.
            rtbBox.LoadFile(My.Application.Info.DirectoryPath & "\hist.txt", RichTextBoxStreamType.UnicodePlainText)
        Catch ex As Exception
            rtbBox.Text = ""
        End Try

        ' Old "*" markers become dashes, and a new "*" is placed under the current time. The
        ' enable and disable handlers insert each log line before every "*", so new entries
        ' collect under this header only.
        rtbBox.Text = rtbBox.Text.Replace("*", "-----")
        rtbBox.Text = Now & vbNewLine & "*" & vbNewLine & rtbBox.Text

    End Sub

    ''' <summary>
    ''' The history is saved first, because the checks below can exit early.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            rtbBox.SaveFile(My.Application.Info.DirectoryPath & "\hist.txt", RichTextBoxStreamType.UnicodePlainText)
        Catch
        End Try

        ' Geometry is not saved when the window fills the working area, is maximized or minimized,
        ' or its width equals half the working area width. For example, on a 1920-wide working
        ' area a width of 960 is skipped.
        If Me.Size.Width = My.Computer.Screen.WorkingArea.Width And Me.Size.Height = My.Computer.Screen.WorkingArea.Height Then Exit Sub
        If Me.WindowState = FormWindowState.Maximized Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Me.Size.Width = My.Computer.Screen.WorkingArea.Width / 2 Then Exit Sub

        ini.Write("General", "LocX", Me.Location.X)
        ini.Write("General", "LocY", Me.Location.Y)
        ini.Write("General", "SizX", Me.Size.Width)
        ini.Write("General", "SizY", Me.Size.Height)
        ini.Write("GeneralP1", "PanV", SplitContainer1.SplitterDistance)

    End Sub

    ''' <summary>
    ''' Clears the history to a fresh header: the current time and the "*" marker.
    ''' </summary>
    Private Sub KryptonButton6_Click(sender As Object, e As EventArgs) Handles KryptonButton6.Click
        rtbBox.Text = Now & vbNewLine & "*" & vbNewLine
    End Sub

    ''' <summary>
    ''' Saves the history at once. Errors are ignored.
    ''' </summary>
    Private Sub KryptonButton7_Click(sender As Object, e As EventArgs) Handles KryptonButton7.Click
        Try
            rtbBox.SaveFile(My.Application.Info.DirectoryPath & "\hist.txt", RichTextBoxStreamType.UnicodePlainText)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Checks the key against the first eight characters of the e-mail box. Those characters map to
    ''' an eight-digit code, and it must equal the first eight digits of the decoded key. The last
    ''' four digits must equal oznaceniprogramu.
    ''' </summary>
    Private Sub btnOverKlic_Click(sender As System.Object, e As System.EventArgs) Handles btnOverKlic.Click
        If aktivováno = True Then
            lblActOverKlice.Text = "Program je již aktivován"
            PanActZadávání.StateCommon.Back.Color1 = Drawing.Color.FromArgb(191, 210, 234)
            Me.Refresh()
            Exit Sub
        End If

        PanActZadávání.StateCommon.Back.Color1 = Drawing.Color.FromArgb(244, 244, 244)
        Me.Refresh()

        Try

            Dim xxKonMůž = True

            ' Koef. A/Z- 0, B/O-7, C/N-6, D/P-8, E/Q-1, F/R-4, G/S-1, H/T-2, I/U-3, J/V-5, K/W-7, L/X-9, M/Y-5
            Dim xxActJedOverF As String = ""
            Dim xxActDocOverKlic As String = ""

            ' Uppercasing lets the letter table match both cases. It also changes the text shown
            ' in the box.
            tbActOverMail.Text = tbActOverMail.Text.ToUpper

            ' Exactly eight characters are read. A shorter entry makes Substring throw, which
            ' shows the input error. Example: "ABCDEFGH" gives A0 B7 C6 D8 E1 F4 G1 H2, so the
            ' code is "07681412".
            Dim xxActDocOverFor As Integer = 0
            Do
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "A" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "Z" Then xxActJedOverF &= 0 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "B" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "O" Then xxActJedOverF &= 7 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "C" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "N" Then xxActJedOverF &= 6 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "D" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "P" Then xxActJedOverF &= 8 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "E" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "Q" Then xxActJedOverF &= 1 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "F" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "R" Then xxActJedOverF &= 4 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "G" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "S" Then xxActJedOverF &= 1 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "H" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "T" Then xxActJedOverF &= 2 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "I" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "U" Then xxActJedOverF &= 3 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "J" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "V" Then xxActJedOverF &= 5 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "K" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "W" Then xxActJedOverF &= 7 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "L" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "X" Then xxActJedOverF &= 9 : GoTo DalOver
                If tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "M" Or tbActOverMail.Text.Substring(xxActDocOverFor, 1) = "Y" Then xxActJedOverF &= 5 : GoTo DalOver
                ' Digits, "@", "." and every other character outside the table add 4. The GoTo
                ' jumps past this line for table letters.
                xxActJedOverF &= 4
DalOver:        xxActDocOverFor += 1
            Loop Until xxActDocOverFor = 8

            xxActDocOverKlic = tbActOverKlic.Text.Replace("-", "")
            ' This is the same decoding as in Form1_Shown, applied to the key box.
            xxActDocOverKlic = Int(xxActDocOverKlic.Remove(0, 2)) / Int(xxActDocOverKlic.Substring(0, 2))
            If xxActDocOverKlic.Length = 11 Then
                xxActDocOverKlic = "0" & xxActDocOverKlic
            ElseIf xxActDocOverKlic.Length = 10 Then
                xxActDocOverKlic = "00" & xxActDocOverKlic
            ElseIf xxActDocOverKlic.Length = 9 Then
                xxActDocOverKlic = "000" & xxActDocOverKlic
            End If

            ' The full 12 characters are kept so that the last four can be checked after Remove
            ' cuts them off.
            Dim xxKeyMKOK As String = xxActDocOverKlic

            xxActDocOverKlic = xxActDocOverKlic.Remove(8, 4)


            If xxActDocOverKlic = xxActJedOverF Then
                ' "9999" is refused here even though Form1_Shown accepts it as a stored key.
                If oznaceniprogramu <> xxKeyMKOK.Substring(8, 4) Or xxKeyMKOK.Substring(8, 4) = "9999" Then
                    lblActOverKlice.Text = "Klíč není určen pro tento program nebo verzi"
                    PanActZadávání.StateCommon.Back.Color1 = Drawing.Color.FromArgb(255, 192, 255)
                    Me.Refresh()
                    Exit Sub
                End If

                ' A key equal to the stored one is refused before anything is written.
                If ini.ReadString("Activate", "Key", "") = tbActOverKlic.Text Then
                    lblActOverKlice.Text = "Tento klíč je již vložen"
                    PanActZadávání.StateCommon.Back.Color1 = Drawing.Color.FromArgb(255, 192, 255)
                    Me.Refresh()
                    Exit Sub
                End If

                xxKonMůž = True
                lblActOverKlice.Text = "Aktivační klíč uložen"
                lblActOverKlice.Visible = True
            Else
                xxKonMůž = False
                lblActOverKlice.Text = "Chybný aktivační klíč"
                lblActOverKlice.Visible = True
                PanActZadávání.StateCommon.Back.Color1 = Drawing.Color.FromArgb(255, 128, 255)
                Me.Refresh()
            End If

            ' Stores the key, requests the counter page (errors ignored), and reruns Form1_Shown.
            ' That rerun rereads the stored key and sets aktivováno.
            If xxKonMůž = True Then
                ini.Write("Activate", "Key", tbActOverKlic.Text)
                Try : nwebbrowser.Url = New System.Uri("http://www.blueboard.cz/dcounter.php?hid=YOUR_ACTIVATIONS_COUNTER_ID&down=true&url=http://software.example/aktivace/94218-.txt") : Catch : End Try

                PanActZadávání.StateCommon.Back.Color1 = Drawing.Color.FromArgb(191, 210, 234)
                Me.Refresh()
                Form1_Shown(Nothing, Nothing)
            Else
                PanActZadávání.StateCommon.Back.Color1 = Drawing.Color.FromArgb(255, 128, 255)
                Me.Refresh()
            End If

        Catch ex As Exception
            ' Any exception above, such as a short e-mail or a non-numeric key, ends here with an
            ' input warning.
            KryptonMessageBox.Show("Chyba ve vstupních datech. Překontrolujte je", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub timActZapisovaniAktivace_Tick(sender As System.Object, e As System.EventArgs) Handles timActZapisovaniAktivace.Tick

    End Sub

    Private Sub KryptonButton1_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton1.Click
        Try
            Process.Start("http://home.example/")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. The file is downloaded as "dwn", with no
    ''' progress UI and overwrite on, and renamed only after success. On failure dwn.txt is deleted,
    ''' so dwn.txt exists only when a complete download succeeded.
    ''' </summary>
    Private Sub bgwActDateDown_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwActDateDown.DoWork
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dwn.txt") Then My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\dwn.txt")
            My.Computer.Network.DownloadFile("http://software.example/aktual/vergsc.txt", My.Application.Info.DirectoryPath & "\dwn", Nothing, Nothing, False, 999999, True)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dwn") Then My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\dwn", "dwn.txt")
        Catch ex As Exception
            Try : My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\dwn.txt") : Catch : End Try

        End Try
    End Sub

    ''' <summary>
    ''' actPokusůZbývá counts the remaining ticks. When it is already 0, the timer stops, but this
    ''' tick still reads the file.
    ''' </summary>
    Private Sub timKontrolaAktualizace_Tick(sender As System.Object, e As System.EventArgs) Handles timKontrolaAktualizace.Tick
        If actPokusůZbývá = 0 Then
            timKontrolaAktualizace.Enabled = False
        Else
            actPokusůZbývá = actPokusůZbývá - 1
        End If


        Dim xxActualText As String

        Try
            ' Only the first line of dwn.txt is read as the published version.
            FileOpen(1, My.Application.Info.DirectoryPath & "\dwn.txt", OpenMode.Input)
            xxActualText = LineInput(1)
            FileClose(1)
            ' The comparison is by Version, so "2.1" counts as newer than "2.0.5" because minor 1
            ' > 0. A missing file or a malformed version throws and goes to the Catch.
            If New Version(xxActualText) > New Version(pcverze) Then
                btnStáhnouNovouVerzi.Visible = True
                panAktual.StateCommon.Back.Color1 = Drawing.Color.FromArgb(255, 128, 255)
                XtraTabControl2.TabPages(0).Image = My.Resources.kopie_pink
                Me.Refresh()
            Else
                btnStáhnouNovouVerzi.Visible = False
                panAktual.StateCommon.Back.Color1 = Drawing.Color.FromArgb(191, 210, 234)
                Me.Refresh()
            End If
        Catch ex As Exception
            FileClose(1)
            btnStáhnouNovouVerzi.Visible = False
            panAktual.StateCommon.Back.Color1 = Drawing.Color.FromArgb(255, 192, 255)
            Me.Refresh()
            xxActualText = "Nepodařilo se zjistit, zkuste to prosím později"
        End Try

        ' Shows either the downloaded version text or the failure message.
        lblWebVerze.Text = xxActualText

    End Sub

    Private Sub btnStáhnouNovouVerzi_Click(sender As System.Object, e As System.EventArgs) Handles btnStáhnouNovouVerzi.Click
        ' A separate WebBrowser that is never added to the form navigates to the installer
        ' address.
        Dim xxwb As New WebBrowser
        xxwb.Url = New System.Uri("http://software.example/download/gsc.exe")
    End Sub


    ''' <summary>
    ''' The progress bar's Text serves as the counter. Each tick adds 1, and at 100 the timer stops
    ''' and the window is enabled again. Text that is not a number makes the addition throw, and the
    ''' Catch re-enables the window at once.
    ''' </summary>
    Private Sub timNeaktivováno_Tick(sender As System.Object, e As System.EventArgs) Handles timNeaktivováno.Tick
        Try
            With Me.ProgressBar1
                .Text = .Text + 1

                If .Text = 100 Then
                    timNeaktivováno.Enabled = False
                    Me.Enabled = True
                End If
            End With
        Catch ex As Exception
            timNeaktivováno.Enabled = False
            Me.Enabled = True
        End Try
    End Sub
End Class
