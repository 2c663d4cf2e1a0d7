' Moves a startup entry between an active place and a matching disabled place, launches it, and
' shows its source and state in the form's checkboxes. Registry entries move between a Run key and
' a sibling Run- key under HKLM or HKCU. Startup-folder files move between the folder and a
' sibling folder whose path ends in -. The entry's name and command come from lblNázev and
' lblFullPath, its source code comes from an ini lookup, and lastFrom and lastUn_Blocked drive the
' checkboxes. After each enable or disable, a line is logged into rtbBox before its * marker and
' the list is reloaded through XtraTabControl2_SelectedPageChanged.
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Source code of the selected entry. As the handlers below map them, FA and FC are the
    ''' all-users and current-user startup folders, and RA and RC are the Run keys under HKLM and
    ''' HKCU. VyznačitZdroje reads it, and any other value checks no source box.
    ''' </summary>
    Dim lastFrom As String
    ''' <summary>
    ''' State code of the selected entry. Only UB counts as unblocked; any other value, Nothing
    ''' included, is shown as blocked.
    ''' </summary>
    Dim lastUn_Blocked As String

    ''' <summary>
    ''' Copies the stored codes onto the checkboxes and sets which of the enable and disable buttons
    ''' may be used. It only ever sets boxes to True and never clears one, so boxes checked earlier
    ''' stay checked. For lastFrom RC and a lastUn_Blocked other than UB, chbRC and chbBlocked are
    ''' checked, btnPovolit is enabled and btnZakázat is disabled.
    ''' </summary>
    Sub VyznačitZdroje()
        Select Case lastFrom
            Case "FA"
                chbFA.Checked = True
            Case "FC"
                chbFC.Checked = True
            Case "RA"
                chbRA.Checked = True
            Case "RC"
                chbRC.Checked = True
        End Select

        Select Case lastUn_Blocked
            Case "UB"
                chbUnBlocked.Checked = True
                btnZakázat.Enabled = True
                btnPovolit.Enabled = False
            Case Else
                chbBlocked.Checked = True
                btnPovolit.Enabled = True
                btnZakázat.Enabled = False
        End Select

        ' This test runs after the state Select, so when the name label reads Program both buttons
        ' end up disabled whatever the state code said.
        If lblNázev.Text = "Program" Then
            chbReseter.Checked = True
            btnPovolit.Enabled = False
            btnZakázat.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Clicking any source or state button calls VyznačitZdroje again, which checks the buttons
    ''' that match the stored state.
    ''' </summary>
    Private Sub chbUnBlocked_Click(sender As Object, e As EventArgs) Handles chbUnBlocked.Click, chbFC.Click, chbFA.Click, chbBlocked.Click, chbRA.Click, chbRC.Click
        VyznačitZdroje()
    End Sub
    ''' <summary>
    ''' Re-enables an entry by moving it from its disabled place back into the active Run key or
    ''' startup folder. It requires aktivováno and looks up the source code in iniBlocked by the
    ''' entry's name, while disabling uses iniItems.
    ''' </summary>
    Private Sub btnPovolit_Click(sender As Object, e As EventArgs) Handles btnPovolit.Click
        If (aktivováno = False) Then
            KryptonMessageBox.Show("Tato akce vyžaduje aktivaci", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim ok As Boolean = True
            Dim from As String = iniBlocked.ReadString(lblNázev.Text, "from", Nothing)
            ' A code outside the four cases matches nothing, so nothing moves, ok stays True and
            ' the log line is still written.
            Select Case from
                Case "RA"
                    Try
                        ' The value is written to Run before it is deleted from Run-, so a failure
                        ' between the two leaves the entry in both keys rather than in neither.
                        ' OpenSubKey returns Nothing for a missing key, and the call on it then
                        ' throws into the Catch.
                        My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).SetValue(lblNázev.Text, lblFullPath.Text)
                        My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run-", True).DeleteValue(lblNázev.Text)
                    Catch ex As Exception
                        ok = False
                        KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Case "RC"
                    Try
                        ' Same two steps as the RA case, against the current user's Run and Run-
                        ' keys.
                        My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).SetValue(lblNázev.Text, lblFullPath.Text)
                        My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run-", True).DeleteValue(lblNázev.Text)
                    Catch ex As Exception
                        ok = False
                        KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Case "FA"
                    ' Reads the all-users startup folder from Shell Folders. If the value is
                    ' absent, the default nothing becomes the folder path and the later move
                    ' fails.
                    Dim cestakref As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup", "nothing")
                    Try
                        ' The listing only probes the folder: its result is dropped, a failure
                        ' only clears ok, and the move below is still tried.
                        My.Computer.FileSystem.GetFiles(cestakref)
                    Catch ex As Exception
                        ok = False
                    End Try

                    Try
                        ' The disabled copy lives in a sibling folder named by appending - to the
                        ' startup folder's path. With overwrite False, a file of that name already
                        ' in the startup folder makes MoveFile throw, which clears ok and is
                        ' shown.
                        My.Computer.FileSystem.MoveFile(cestakref & "-\" & lblNázev.Text, cestakref & "\" & lblNázev.Text, False)
                    Catch ex As Exception
                        ok = False
                        KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Case "FC"
                    Dim cestakref As String = Environment.GetFolderPath(System.Environment.SpecialFolder.Startup)
                    Try
                        ' Unlike the FA case, a failed probe here leaves ok unchanged.
                        My.Computer.FileSystem.GetFiles(cestakref)
                    Catch ex As Exception

                    End Try

                    Try
                        My.Computer.FileSystem.MoveFile(cestakref & "-\" & lblNázev.Text, cestakref & "\" & lblNázev.Text, False)
                    Catch ex As Exception
                        ok = False
                        KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
            If ok = True Then
                ' The log keeps a * marker and inserts each entry before it, so * becomes ZAP:
                ' name, a line break, then *. Every * in the box is replaced, not only the last.
                rtbBox.Text = rtbBox.Text.Replace("*", "ZAP: " & lblNázev.Text & vbNewLine & "*")
            End If
            ' The list is reloaded whether or not the move succeeded. The handler gets Nothing for
            ' both arguments, so it must not rely on them.
            XtraTabControl2_SelectedPageChanged(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Disables an entry by moving it from the active Run key or startup folder into its -
    ''' counterpart. Unlike enabling, it needs no activation and takes the source code from
    ''' iniItems.
    ''' </summary>
    Private Sub btnZakázat_Click(sender As Object, e As EventArgs) Handles btnZakázat.Click
        Dim from As String = iniItems.ReadString(lblNázev.Text, "from", Nothing)
        Dim ok As Boolean = True
        Select Case from
            Case "RA"
                Try
                    ' The value is copied to Run- first and then deleted from Run, so a failed
                    ' delete leaves the entry duplicated instead of lost. The Run- key is opened,
                    ' not created, so it must already exist or the Catch reports the failure.
                    My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run-", True).SetValue(lblNázev.Text, lblFullPath.Text)
                    My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue(lblNázev.Text)
                Catch ex As Exception
                    ok = False
                    KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case "RC"
                Try
                    My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run-", True).SetValue(lblNázev.Text, lblFullPath.Text)
                    My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue(lblNázev.Text)
                Catch ex As Exception
                    ok = False
                    KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case "FA"
                Dim cestakref As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup", "nothing")
                Try
                    My.Computer.FileSystem.GetFiles(cestakref)
                Catch ex As Exception
                    ok = False
                End Try

                Try
                    ' CreateDirectory does nothing if the folder already exists, so later disables
                    ' reuse the same - folder.
                    My.Computer.FileSystem.CreateDirectory(cestakref & "-\")
                    My.Computer.FileSystem.MoveFile(cestakref & "\" & lblNázev.Text, cestakref & "-\" & lblNázev.Text, False)
                Catch ex As Exception
                    ok = False
                    KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case "FC"
                Dim cestakref As String = Environment.GetFolderPath(System.Environment.SpecialFolder.Startup)
                Try
                    My.Computer.FileSystem.GetFiles(cestakref)
                Catch ex As Exception
                    ok = False
                End Try

                Try
                    My.Computer.FileSystem.CreateDirectory(cestakref & "-\")
                    My.Computer.FileSystem.MoveFile(cestakref & "\" & lblNázev.Text, cestakref & "-\" & lblNázev.Text, False)
                Catch ex As Exception
                    ok = False
                    KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
        ' VYP entries use the same marker insertion as the ZAP entries in btnPovolit_Click.
        If ok = True Then
            rtbBox.Text = rtbBox.Text.Replace("*", "VYP: " & lblNázev.Text & vbNewLine & "*")
        End If
        XtraTabControl2_SelectedPageChanged(Nothing, Nothing)
        XtraTabControl2_SelectedPageChanged(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Returns the target of the shortcut file at path. The shortcut's arguments are a separate
    ''' WScript property and are not part of the result.
    ''' </summary>
    Function getShortcutPath(ByVal path As String) As String
        ' CreateShortcut only loads the .lnk to read its target. Save is never called, so no file
        ' is written. Its members are reached late-bound.
        Return CreateObject("WScript.Shell").CreateShortcut(path).TargetPath
    End Function
    ''' <summary>
    ''' Invoke blocks the worker until the window's thread has set Url; the page then loads on that
    ''' thread after DoWork ends.
    ''' </summary>
    Private Sub bgwLoadWeb_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwLoadWeb.DoWork
        ' The browser belongs to the window's thread, so the page is set there, not on the worker's.
        WebBrowser1.Invoke(Sub() WebBrowser1.Url = New Uri("http://startup-news.example/sc20sb.html"))
    End Sub
    Private Sub lbSeznam_Click(sender As Object, e As EventArgs) Handles lbSeznam.Click

    End Sub
    ''' <summary>
    ''' Starts the selected entry from the place its checkboxes name: folder entries open the file
    ''' by path, and Run entries run the stored command. Branches are tested in the order FC, FA,
    ''' RA, RC, and the first matching pair of checked boxes wins. This matters when VyznačitZdroje
    ''' has left more than one source box checked.
    ''' </summary>
    Private Sub KryptonButton5_Click(sender As Object, e As EventArgs) Handles KryptonButton5.Click

        If chbFC.Checked = True And chbBlocked.Checked = True Then
            Try
                ' A blocked folder entry is opened from the Startup- sibling folder, and an
                ' unblocked one from Startup itself.
                Process.Start(Environment.GetFolderPath(System.Environment.SpecialFolder.Startup) & "-\" & lblNázev.Text)
            Catch ex As Exception
                KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        ElseIf chbFC.Checked = True And chbUnBlocked.Checked = True Then
            Try
                Process.Start(Environment.GetFolderPath(System.Environment.SpecialFolder.Startup) & "\" & lblNázev.Text)
            Catch ex As Exception
                KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        ElseIf chbFA.Checked = True And chbBlocked.Checked = True Then

            Try
                ' GetValue returns an Object that & turns into text. A missing value yields a path
                ' that begins with nothing, and Process.Start then fails into the Catch.
                Process.Start(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup", "nothing") & "-\" & lblNázev.Text)
            Catch ex As Exception
                KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        ElseIf chbFA.Checked = True And chbUnBlocked.Checked = True Then
            Try
                Process.Start(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup", "nothing") & "\" & lblNázev.Text)
            Catch ex As Exception
                KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        ElseIf chbRA.Checked = True And chbUnBlocked.Checked = True Then
            Dim mysplit(1) As String
            Try
                ' Reads the command line stored under the entry's name in the active HKLM Run key;
                ' a missing value gives the default nothing.
                Dim command As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run", lblNázev.Text, "nothing")
                ' When the whole value, stripped of its quotes, names an existing file, such as a
                ' quoted path with no arguments, it is started directly and no split is needed.
                If My.Computer.FileSystem.FileExists(command.Replace("""", "")) = True Then
                    Process.Start(command.Replace("""", ""))
                Else

                    ' If the value is not a file, it is split into program and arguments at the
                    ' space that follows a quoted program, or else at its last space. For
                    ' "C:\App\a.exe" /min (19 chars, quoted), the space is found at i = 4. The
                    ' program becomes C:\App\a.exe and the arguments become /min. A value with no
                    ' such space, such as the default "nothing", ends in an exception that the
                    ' Catch shows as a warning.
                    For i = 0 To command.Length
                        ' Scanning from the end, an unquoted value splits at its last space, so
                        ' C:\Program Files\a.exe -x gives the program C:\Program Files\a.exe and
                        ' the arguments -x.
                        If command(command.Length - 1 - i) = " " And (command(0) <> """" Or command.Length - 1 - i = command.IndexOf("""", 1) + 1) Then
                            ' Length - i - 1 is the index of the space, so the program part stops
                            ' just before it.
                            mysplit(0) = command.Substring(0, command.Length - i - 1)
                            mysplit(0) = mysplit(0).Replace("""", "")
                            mysplit(1) = command.Substring(command.Length - i, i)
                            Exit For
                        End If
                    Next
                    Process.Start(mysplit(0), mysplit(1))
                End If
            Catch ex As Exception
                KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        ElseIf chbRA.Checked = True And chbBlocked.Checked = True Then
            Dim mysplit(1) As String
            Try
                ' Blocked HKLM entries are read from Run- and parsed the same way as in the
                ' unblocked case above.
                Dim command As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run-", lblNázev.Text, "nothing")
                If My.Computer.FileSystem.FileExists(command.Replace("""", "")) = True Then
                    Process.Start(command.Replace("""", ""))
                Else

                    For i = 0 To command.Length
                        If command(command.Length - 1 - i) = " " And (command(0) <> """" Or command.Length - 1 - i = command.IndexOf("""", 1) + 1) Then
                            mysplit(0) = command.Substring(0, command.Length - i - 1)
                            mysplit(0) = mysplit(0).Replace("""", "")
                            mysplit(1) = command.Substring(command.Length - i, i)
                            Exit For
                        End If
                    Next
                    Process.Start(mysplit(0), mysplit(1))
                End If
            Catch ex As Exception
                KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        ElseIf chbRC.Checked = True And chbBlocked.Checked = True Then
            Dim mysplit(1) As String
            Try
                ' HKCU counterpart of the Run- lookup above; the split that follows is identical.
                Dim command As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run-", lblNázev.Text, "nothing")
                If My.Computer.FileSystem.FileExists(command.Replace("""", "")) = True Then
                    Process.Start(command.Replace("""", ""))
                Else

                    For i = 0 To command.Length
                        If command(command.Length - 1 - i) = " " And (command(0) <> """" Or command.Length - 1 - i = command.IndexOf("""", 1) + 1) Then
                            mysplit(0) = command.Substring(0, command.Length - i - 1)
                            mysplit(0) = mysplit(0).Replace("""", "")
                            mysplit(1) = command.Substring(command.Length - i, i)
                            Exit For
                        End If
                    Next
                    Process.Start(mysplit(0), mysplit(1))
                End If
            Catch ex As Exception
                KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        ElseIf chbRC.Checked = True And chbUnBlocked.Checked = True Then
            Dim mysplit(1) As String
            Try
                ' Unblocked HKCU entries come from the current user's Run key.
                Dim command As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", lblNázev.Text, "nothing")
                If My.Computer.FileSystem.FileExists(command.Replace("""", "")) = True Then
                    Process.Start(command.Replace("""", ""))
                Else

                    For i = 0 To command.Length
                        If command(command.Length - 1 - i) = " " And (command(0) <> """" Or command.Length - 1 - i = command.IndexOf("""", 1) + 1) Then
                            mysplit(0) = command.Substring(0, command.Length - i - 1)
                            mysplit(0) = mysplit(0).Replace("""", "")
                            mysplit(1) = command.Substring(command.Length - i, i)
                            Exit For
                        End If
                    Next
                    Process.Start(mysplit(0), mysplit(1))
                End If
            Catch ex As Exception
                KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Else
            ' Reached when no source box is checked, or when a source is checked with neither
            ' state box.
            KryptonMessageBox.Show("Nebyl vybrán program pro spuštění", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub
    Private Sub KryptonButton4_Click(sender As Object, e As EventArgs) Handles KryptonButton4.Click
        ' Reloads the list through the same handler that the enable and disable buttons call.
        XtraTabControl2_SelectedPageChanged(Nothing, Nothing)
    End Sub
    Private Sub lblFullPath_Click(sender As Object, e As EventArgs) Handles lblFullPath.Click
        ' Shows the label's full text as a tooltip anchored to the label itself.
        ToolTip1.Show(lblFullPath.Text, lblFullPath)

    End Sub
End Class
