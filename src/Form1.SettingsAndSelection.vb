' Runs the main form's settings tab, tray hiding, activation-key download, taskbar jump list and
' the detail pane for the two startup-entry lists. Settings edits take effect at once and are
' flagged as unsaved by the panSetZměny colour and the status label. They are written to the ini
' file under General only when Save is pressed. Selecting an item in either list clears the other
' list, using the shared focusFromSeznams flag to stop the handlers from bouncing back and forth.
' The entry's "from" code is then read from iniItems or iniBlocked, and its path, name and icon
' are shown; the icon passes through the ikona field. The jump list is rebuilt once, from a timer
' tick.
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports DevExpress.XtraEditors
Imports Microsoft.WindowsAPICodePack.Taskbar

Partial Public Class Form1
    Inherits KryptonForm

    Private Sub btnAktivovat_Click(sender As Object, e As EventArgs) Handles btnAktivovat.Click
        ' The progress bar's Text is stepped from 0 to 100 and Refresh is called after each step,
        ' so the bar repaints while the handler blocks the UI thread.
        ProgressBar1.Text = 0
        ProgressBar1.Visible = True
        Refresh()
        Try
            ' A leftover temp.txt is removed first because RenameFile below throws if the target
            ' name already exists.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp.txt") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp.txt")
            End If

            ProgressBar1.Text = 10
            ProgressBar1.Visible = True
            Refresh()
            ProgressBar1.Text = 20
            ProgressBar1.Visible = True
            Refresh()
            ' Downloads with no credentials, no progress UI, a 999999 ms timeout and overwrite on.
            ' The file is saved without an extension and renamed afterwards.
            My.Computer.Network.DownloadFile("http://startup.example/aktivace/94218.txt", My.Application.Info.DirectoryPath & "\temp", Nothing, Nothing, False, 999999, True)

            ProgressBar1.Text = 40
            ProgressBar1.Visible = True
            Refresh()
            Try
                ' Points the hidden browser at a download-counter address. A failure here is
                ' swallowed so that activation still goes on.
                nwebbrowser.Url = New System.Uri("http://www.blueboard.cz/dcounter.php?hid=YOUR_COUNTER_ID&down=true&url=http://startup.example/aktivace/94218.txt")
            Catch ex As Exception

            End Try

            ProgressBar1.Text = 70
            Refresh()
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp") Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\temp", "temp.txt")
            End If
            ProgressBar1.Text = 80
            ProgressBar1.Visible = True
            Refresh()
            ' A throwaway RichTextBox loads the file as plain text and splits it into lines. Only
            ' the first line is stored as the key, and an empty file makes Lines(0) throw into the
            ' outer Catch.
            Dim NoveRTF As New RichTextBox
            NoveRTF.LoadFile(My.Application.Info.DirectoryPath & "\temp.txt", RichTextBoxStreamType.PlainText)
            ini.Write("Activate", "Key", NoveRTF.Lines(0))
            ProgressBar1.Text = 90
            ProgressBar1.Visible = True
            Refresh()
            Try
                ' By this point the key is already saved, so a failed cleanup is ignored.
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp.txt")
            Catch ex As Exception

            End Try

            ProgressBar1.Text = 100
            Refresh()
            ProgressBar1.Visible = False
        Catch ex As Exception
            ' Reached on any failure in the download, rename, load or key write. The temp file is
            ' cleared so that the next attempt starts clean, and the label tells the user to
            ' activate manually.
            Try
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp.txt")
            Catch ex2 As Exception

            End Try
            ProgressBar1.Visible = False
            Refresh()
            lblStavAktivace.Text = "Nepodařilo se stáhnout aktivační klíč. Na kartě o programu proveďte manuální aktivaci."
        End Try

        ' Called on both the success path and the failure path, after the key (if any) has been
        ' written.
        Form1_Shown(Nothing, Nothing)
        Refresh()
    End Sub

    ''' <summary>
    ''' Expects MYjumplist to be created and cleared already, which zápisJumplistu does before
    ''' calling here. Categories appear in the order they are added, and nothing is shown until the
    ''' final Refresh.
    ''' </summary>
    Private Sub WriteJumpList()
        Dim JLUlohy As New JumpListCustomCategory("Úkoly")
        Dim JLpozn As New JumpListCustomCategory("Nejoblíbenější poznámka")
        ' With And, both tests always run. The favourite-note category is added only when a name
        ' is stored and the stored file still exists, so a deleted note drops out of the list.
        If ini.ReadString("JumpList", "Item1Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item1Path", "")) Then
            Dim link As New JumpListLink(System.Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
            link.Title = ini.ReadString("JumpList", "Item1Name", "")
            ' The path is wrapped in quotes so that a path with spaces reaches the executable as a
            ' single argument.
            link.Arguments = """" + ini.ReadString("JumpList", "Item1Path", "") + """"
            JLpozn.AddJumpListItems(link)
            MYjumplist.AddCustomCategories(JLpozn)
        End If

        ' Each task link starts this same executable with a one-word argument, such as actme,
        ' backup or manager, and the window title as its title.
        Dim link1 As New JumpListLink(System.Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
        link1.Title = "Aktivovat program"
        link1.Arguments = "actme"
        JLUlohy.AddJumpListItems(link1)
        Dim link2 As New JumpListLink(System.Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
        link2.Title = "Zálohování poznámek"
        link2.Arguments = "backup"
        JLUlohy.AddJumpListItems(link2)
        Dim link4 As New JumpListLink(System.Reflection.Assembly.GetExecutingAssembly().Location, Me.Text)
        link4.Title = "Manažer poznámek"
        link4.Arguments = "manager"
        JLUlohy.AddJumpListItems(link4)
        MYjumplist.AddCustomCategories(JLUlohy)

        Dim JLOnline As New JumpListCustomCategory("Online")
        ' This link targets a web address rather than the executable, so it opens in the default
        ' handler.
        JLOnline.AddJumpListItems(New JumpListLink("http:\\startup.example", "Navštívit web programu"))
        MYjumplist.AddCustomCategories(JLOnline)

        MYjumplist.Refresh()
    End Sub

    Public Sub zápisJumplistu()
        Try
            ' Any failure in creating or writing the jump list is swallowed. The timer is disabled
            ' on both paths, so the list is written at most once per timer start.
            MYjumplist = JumpList.CreateJumpList()
            MYjumplist.ClearAllUserTasks()
            WriteJumpList()
            timZápisJumplistu.Enabled = False
        Catch ex As Exception
            timZápisJumplistu.Enabled = False
        End Try
    End Sub

    Private Sub timZápisJumplistu_Tick(sender As Object, e As EventArgs) Handles timZápisJumplistu.Tick
        ' The timer is stopped before the work so that a slow write cannot be re-entered by
        ' another tick.
        timZápisJumplistu.Enabled = False
        zápisJumplistu()
    End Sub

    Private Sub KryptonComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles KryptonComboBox3.SelectedIndexChanged
        ' The pink back colour (255,192,255) marks unsaved settings, and the blue-grey
        ' (191,210,234) set on save marks them saved. This handler changes only the colour and the
        ' button, not the status label.
        panSetZměny.StateCommon.Back.Color1 = Color.FromArgb(255, 192, 255)
        btnSetSave.Visible = True
        Refresh()
    End Sub

    Private Sub btnSetSave_Click(sender As Object, e As EventArgs) Handles btnSetSave.Click
        ' Persists the five General keys. The values read back elsewhere are Opac (default 100),
        ' OnTask (default "True") and HideToSysTray (default "False").
        ini.Write("General", "Opac", numOpacity.Value)
        ini.Write("General", "OnTop", chbOnTop.Checked)
        ini.Write("General", "OnTask", chbInTask.Checked)
        ini.Write("General", "HideToSysTray", chbHideToSysTray.Checked)
        ini.Write("General", "StartTab", KryptonComboBox3.SelectedIndex)

        KryptonLabel24.Text = "Stav nastavení: Změny uloženy"
        panSetZměny.StateCommon.Back.Color1 = Color.FromArgb(191, 210, 234)
        btnSetSave.Visible = False
        Refresh()
    End Sub

    Private Sub chbOnTop_CheckedChanged(sender As Object, e As EventArgs) Handles chbOnTop.CheckedChanged
        panSetZměny.StateCommon.Back.Color1 = Color.FromArgb(255, 192, 255)
        KryptonLabel24.Text = "Stav nastavení: Neuložené změny"
        btnSetSave.Visible = True
        Refresh()

        ' TopMost is applied as soon as the box is ticked, but it is stored only when Save is
        ' pressed, so an unsaved change lasts only for this session.
        If chbOnTop.Checked = True Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    Private Sub chbInTask_CheckedChanged(sender As Object, e As EventArgs) Handles chbInTask.CheckedChanged
        panSetZměny.StateCommon.Back.Color1 = Color.FromArgb(255, 192, 255)
        KryptonLabel24.Text = "Stav nastavení: Neuložené změny"
        btnSetSave.Visible = True
        Refresh()
        ' ShowInTaskbar is likewise applied live and stored only on Save.
        If chbInTask.Checked = True Then
            Me.ShowInTaskbar = True
        Else
            Me.ShowInTaskbar = False
        End If
    End Sub

    Private Sub chbHideToSysTray_CheckedChanged(sender As Object, e As EventArgs) Handles chbHideToSysTray.CheckedChanged
        panSetZměny.StateCommon.Back.Color1 = Color.FromArgb(255, 192, 255)
        KryptonLabel24.Text = "Stav nastavení: Neuložené změny"
        btnSetSave.Visible = True
        Refresh()
    End Sub

    Private Sub niNotify_Click(sender As Object, e As EventArgs) Handles niNotify.Click
        ' Reverses the hide done in Form1_Deactivate: the tray icon is hidden, the form shown and
        ' restored to Normal. The taskbar button comes back only if the saved OnTask setting
        ' allows it.
        niNotify.Visible = False
        Me.Show()
        ' The string from the ini file is converted to Boolean for this comparison. The default
        ' "True" keeps the taskbar button when the key is absent.
        If ini.ReadString("General", "OnTask", "True") = True Then
            Me.ShowInTaskbar = True
        End If
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub niNotify_DoubleClick(sender As Object, e As EventArgs) Handles niNotify.DoubleClick
        niNotify.Visible = False
        Me.Show()
        ' Same restore logic as the single-click handler, so either click brings the window back.
        If ini.ReadString("General", "OnTask", "True") = True Then
            Me.ShowInTaskbar = True
        End If
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Form1_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Hides to the tray only when the form is minimized and the saved HideToSysTray value is
        ' true. The checkbox state alone is not enough, so an unsaved tick has no effect here.
        If Me.WindowState = FormWindowState.Minimized And (ini.ReadString("General", "HideToSysTray", "False")) = True Then
            niNotify.Visible = True
            Me.Hide()
            Me.ShowInTaskbar = False
        End If
    End Sub

    Private Sub numOpacity_ValueChanged(sender As Object, e As EventArgs) Handles numOpacity.ValueChanged
        ' A value of 20 returns before the opacity is applied, so the form keeps its previous
        ' opacity for that value.
        If numOpacity.Value = 20 Then
            Exit Sub
        ElseIf Not (ini.ReadString("General", "Opac", 100)) = numOpacity.Value Then
            panSetZměny.StateCommon.Back.Color1 = Color.FromArgb(255, 192, 255)
            KryptonLabel24.Text = "Stav nastavení: Neuložené změny"
            btnSetSave.Visible = True
            Refresh()
        End If

        ' Maps the percentage to Form.Opacity; for example, 75 becomes 0.75.
        Me.Opacity = numOpacity.Value / 100
    End Sub

    Private Sub KryptonButton3_Click(sender As Object, e As EventArgs) Handles KryptonButton3.Click
        Try
            ' Opens the program's web page in the default handler. A failure is ignored silently,
            ' unlike the mail button below.
            System.Diagnostics.Process.Start("http:\\startup.example")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub KryptonButton2_Click(sender As Object, e As EventArgs) Handles KryptonButton2.Click
        Try
            System.Diagnostics.Process.Start("mailto:author@startup.example")
        Catch ex As Exception
            KryptonMessageBox.Show("Nelze spustit asociovaný program pro příkaz ""mailto:""", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub UnBlockedList()
        Try
            ' Re-entry guard shared with blockedlist. When the user picks an item here, the flag
            ' goes True, and clearing lbBlocked fires blockedlist. blockedlist sees True, resets
            ' the flag and exits at once. If lbBlocked was already at -1, no event fires, so the
            ' flag is reset explicitly below.
            If focusFromSeznams = True Then
                focusFromSeznams = False
                Exit Sub
            Else
                focusFromSeznams = True
            End If
            ' Clears the other list's selection, which re-enters the pair as described above.
            lbBlocked.SelectedIndex = -1
            focusFromSeznams = False

            ' If the index is -1, Items throws and the outer Catch shows the message. Clearing
            ' from blockedlist never gets here, because the guard exits first.
            lblNázev.Text = lbSeznam.Items(lbSeznam.SelectedIndex)

            ' The "from" code picks the source. FA is the all-users startup folder, FC the current
            ' user's startup folder, RA the HKLM Run key and RC the HKCU Run key. The default
            ' "not" matches none, so only the name is shown.
            If iniItems.ReadString(lblNázev.Text, "from", "not") = "FA" Then
                ' lastFrom and lastUn_Blocked are set before VyznačitZdroje is called. "UB" marks
                ' an entry from the active list, and blockedlist uses "Bl".
                lastFrom = "FA"
                lastUn_Blocked = "UB"
                VyznačitZdroje()
                Try
                    ' The shortcut file path is built from the common startup folder read from the
                    ' registry and the entry name. The resolved target is both shown and used for
                    ' the icon, and any exception clears the picture.
                    lblFullPath.Text = getShortcutPath(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup", "nothing") & "\" & lblNázev.Text)
                    iconimage(lblFullPath.Text)
                    PictureBox3.Image = ikona
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try

            ElseIf iniItems.ReadString(lblNázev.Text, "from", "not") = "FC" Then
                lastFrom = "FC"
                lastUn_Blocked = "UB"
                VyznačitZdroje()
                Try
                    lblFullPath.Text = getShortcutPath(Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\" & lblNázev.Text)
                    iconimage(lblFullPath.Text)
                    PictureBox3.Image = ikona
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try

            ElseIf iniItems.ReadString(lblNázev.Text, "from", "not") = "RA" Then
                lastFrom = "RA"
                lastUn_Blocked = "UB"
                VyznačitZdroje()
                ' A missing value yields the text "nenalezeno", which does not start with a quote.
                ' It then goes straight to iconimage, which fails and clears the picture.
                lblFullPath.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run", lblNázev.Text, "nenalezeno")

                Dim jmeno As String = lblFullPath.Text
                ' The icon is taken from the program path. A quoted command is cut down to it: the
                ' leading quote is dropped, then, after the first '.', text is cut from the first
                ' quote, space or hyphen. For example, "C:\Apps\tool.exe" -min becomes
                ' C:\Apps\tool.exe. The loop has no exit test; it ends when Chars(i) runs past the
                ' end and the bare Catch swallows the IndexOutOfRangeException.
                If jmeno.Chars(0) = """" Then
                    jmeno = jmeno.Remove(0, 1)
                    Dim bodaFound As Boolean = False
                    Try
                        Dim i As Integer = 1
                        While True
                            If jmeno.Chars(i) = "." Then
                                bodaFound = True
                            End If
                            If bodaFound = True Then
                                If jmeno.Chars(i) = """" Or jmeno.Chars(i) = " " Or jmeno.Chars(i) = "-" Then
                                    jmeno = jmeno.Remove(i, jmeno.Length - i)
                                End If
                            End If
                            i += 1
                        End While
                    Catch
                    End Try
                End If
                ' An unquoted command, such as C:\Apps\tool.exe /min, is passed whole. Icon
                ' extraction then fails on the non-existent path, and the picture is cleared.
                Try
                    iconimage(jmeno)
                    PictureBox3.Image = ikona
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try

            ElseIf iniItems.ReadString(lblNázev.Text, "from", "not") = "RC" Then
                lastFrom = "RC"
                lastUn_Blocked = "UB"
                VyznačitZdroje()
                ' Same as the HKLM branch, but the value is read from the current user's Run key.
                lblFullPath.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", lblNázev.Text, "nenalezeno")

                Dim jmeno As String = lblFullPath.Text
                ' Same path trimming and icon as the HKLM branch: strip the leading quote, then cut
                ' at the first quote, space or hyphen after a '.'.
                If jmeno.Chars(0) = """" Then
                    jmeno = jmeno.Remove(0, 1)
                    Dim bodaFound As Boolean = False
                    Try
                        Dim i As Integer = 1
                        While True
                            If jmeno.Chars(i) = "." Then
                                bodaFound = True
                            End If
                            If bodaFound = True Then
                                If jmeno.Chars(i) = """" Or jmeno.Chars(i) = " " Or jmeno.Chars(i) = "-" Then
                                    jmeno = jmeno.Remove(i, jmeno.Length - i)
                                End If
                            End If
                            i += 1
                        End While
                    Catch
                    End Try
                End If
                Try
                    iconimage(jmeno)
                    PictureBox3.Image = ikona
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try
            End If

        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub lbSeznam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbSeznam.SelectedIndexChanged
        UnBlockedList()
    End Sub

    ''' <summary>
    ''' Extracts the shell icon for the file as a bitmap and stores it in the shared ikona field.
    ''' The callers ignore the return value and read ikona instead. Icon.ExtractAssociatedIcon
    ''' throws for a file that does not exist, so every call site is wrapped in Try.
    ''' </summary>
    Public Function iconimage(path As String) As Image
        ikona = Icon.ExtractAssociatedIcon(path).ToBitmap()
        Return ikona
    End Function

    Public Sub blockedlist()
        Try
            ' The mirror of the guard in UnBlockedList. Here the flag is set before lbSeznam is
            ' cleared, so UnBlockedList exits early instead of clearing this list back.
            If focusFromSeznams = True Then
                focusFromSeznams = False
                Exit Sub
            Else
                focusFromSeznams = True
            End If
            lbSeznam.SelectedIndex = -1
            focusFromSeznams = False

            ' Entries of the second list are looked up in iniBlocked rather than iniItems, with
            ' the same FA, FC, RA and RC codes.
            lblNázev.Text = lbBlocked.Items(lbBlocked.SelectedIndex)

            If iniBlocked.ReadString(lblNázev.Text, "from", "not") = "FA" Then
                lastFrom = "FA"
                lastUn_Blocked = "Bl"
                VyznačitZdroje()
                Try
                    ' For this list, the folder path has a hyphen appended to the startup folder
                    ' name before the entry name, e.g. "<Common Startup>-\name".
                    lblFullPath.Text = getShortcutPath(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup", "nothing") & "-\" & lblNázev.Text)
                    iconimage(lblFullPath.Text)
                    PictureBox3.Image = ikona
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try

            ElseIf iniBlocked.ReadString(lblNázev.Text, "from", "not") = "FC" Then
                lastFrom = "FC"
                lastUn_Blocked = "Bl"
                VyznačitZdroje()
                Try
                    ' The current user's startup folder is used here with the same hyphen suffix.
                    lblFullPath.Text = getShortcutPath(Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "-\" & lblNázev.Text)
                    iconimage(lblFullPath.Text)
                    PictureBox3.Image = ikona
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try

            ElseIf iniBlocked.ReadString(lblNázev.Text, "from", "not") = "RA" Then
                lastFrom = "RA"
                lastUn_Blocked = "Bl"
                VyznačitZdroje()
                ' For this list, values are read from a "Run-" key next to HKLM Run rather than
                ' from Run itself.
                lblFullPath.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run-", lblNázev.Text, "nenalezeno")

                Dim jmeno As String = lblFullPath.Text
                ' The same quote-stripping loop as in UnBlockedList. It ends when Chars runs past
                ' the end of the string and the empty Catch absorbs the exception.
                If jmeno.Chars(0) = """" Then
                    jmeno = jmeno.Remove(0, 1)
                    Dim bodaFound As Boolean = False
                    Try
                        Dim i As Integer = 1
                        While True
                            If jmeno.Chars(i) = "." Then
                                bodaFound = True
                            End If
                            If bodaFound = True Then
                                If jmeno.Chars(i) = """" Or jmeno.Chars(i) = " " Or jmeno.Chars(i) = "-" Then
                                    jmeno = jmeno.Remove(i, jmeno.Length - i)
                                End If
                            End If
                            i += 1
                        End While
                    Catch
                    End Try
                End If
                Try
                    iconimage(jmeno)
                    PictureBox3.Image = ikona
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try

            ElseIf iniBlocked.ReadString(lblNázev.Text, "from", "not") = "RC" Then
                lastFrom = "RC"
                lastUn_Blocked = "Bl"
                VyznačitZdroje()
                ' The current user's "Run-" key is read the same way.
                lblFullPath.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run-", lblNázev.Text, "nenalezeno")

                Dim jmeno As String = lblFullPath.Text
                ' Same trimming as above; an unquoted value is passed to iconimage unchanged.
                If jmeno.Chars(0) = """" Then
                    jmeno = jmeno.Remove(0, 1)
                    Dim bodaFound As Boolean = False
                    Try
                        Dim i As Integer = 1
                        While True
                            If jmeno.Chars(i) = "." Then
                                bodaFound = True
                            End If
                            If bodaFound = True Then
                                If jmeno.Chars(i) = """" Or jmeno.Chars(i) = " " Or jmeno.Chars(i) = "-" Then
                                    jmeno = jmeno.Remove(i, jmeno.Length - i)
                                End If
                            End If
                            i += 1
                        End While
                    Catch
                    End Try
                End If
                Try
                    iconimage(jmeno)
                    PictureBox3.Image = ikona
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try
            End If

        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub lbBlocked_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbBlocked.SelectedIndexChanged
        ' All work, including the re-entry guard, happens in blockedlist.
        blockedlist()
    End Sub

End Class
