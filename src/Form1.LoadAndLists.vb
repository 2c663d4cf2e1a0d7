' Builds the startup-program lists and restores saved window settings for the form. Each time the
' second tab is selected, the Startup folders and Run registry keys for the machine and the
' current user are scanned, along with blocked counterparts named with a trailing "-". Each entry
' name is written to iniItems or iniBlocked with a "from" code (FA, FC, RA or RC) naming its
' source. The section names from those stores then fill the two list boxes, and the counts are
' saved under "Stat" in ini. On load, Form1_Load reads those counts back along with position, size
' and options.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles
Imports System.Collections.Generic
Imports System
Imports System.Runtime.InteropServices
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton
Imports System.Threading.Thread

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


#Region "   Form1   "

    Private Sub XtraTabControl2_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl2.SelectedPageChanged
        If XtraTabControl2.SelectedTabPageIndex = 1 Then
            ' ThrowException is the three-argument overload's own default; Mono's three-argument
            ' overload deletes a folder of that name instead of the file.
            Try
                ' Each delete sits in its own Try, so a missing or locked file is ignored and the
                ' scan still runs.
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\tempBlocked.ini", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.ThrowException)
            Catch ex As Exception
            End Try
            Try
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\tempItems.ini", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.ThrowException)
            Catch ex As Exception
            End Try
            ' Lists and detail labels are cleared first so entries from a previous pass are not
            ' shown twice.
            lbSeznam.Items.Clear()
            lbBlocked.Items.Clear()
            lbSeznam.SelectedItem = Nothing
            lbBlocked.SelectedItem = Nothing
            lblNázev.Text = Nothing
            lblFullPath.Text = Nothing
            lblClearPath.Text = Nothing
            PictureBox3.Image = Nothing
            Dim startupPath As String
            Dim programs As Integer

            'Program FA
            Try
                ' If the value is missing, the default "nothing" is used as the path, GetFiles
                ' throws, and the Catch skips only this source.
                startupPath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup", "nothing")
                ' The loop counts from 1 and indexes with programs - 1, so an empty folder writes
                ' nothing; GetFiles is re-read on each pass.
                For programs = 1 To My.Computer.FileSystem.GetFiles(startupPath).Count
                    iniItems.Write(My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(startupPath)(programs - 1)).Name, "from", "FA")
                Next
            Catch ex As Exception
            End Try

            'Program FC
            Try
                startupPath = Environment.GetFolderPath(Environment.SpecialFolder.Startup)
                For programs = 1 To My.Computer.FileSystem.GetFiles(startupPath).Count
                    iniItems.Write(My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(startupPath)(programs - 1)).Name, "from", "FC")
                Next
            Catch ex As Exception
            End Try

            'Registry RA
            Dim tempLB As New ListBox
            ' The temporary ListBox serves only as a string list; value names, not their command
            ' data, identify each entry.
            tempLB.Items.AddRange(My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValueNames())
            For registry = 0 To tempLB.Items.Count - 1
                iniItems.Write(tempLB.Items(registry), "from", "RA")
            Next
            'Registry RC
            tempLB.Items.Clear()
            tempLB.Items.AddRange(My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValueNames())
            For registry = 0 To tempLB.Items.Count - 1
                iniItems.Write(tempLB.Items(registry), "from", "RC")
            Next


            'Registry RA-Blocked
            Try
                tempLB.Items.Clear()
                ' Blocked registry entries live in a sibling key named "Run-"; when it does not
                ' exist, OpenSubKey yields Nothing and the Catch skips it.
                tempLB.Items.AddRange(My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run-").GetValueNames())
                For registry = 0 To tempLB.Items.Count - 1
                    iniBlocked.Write(tempLB.Items(registry), "from", "RA")
                Next
            Catch ex As Exception
            End Try
            'Registry RC-Blocked
            Try
                tempLB.Items.Clear()
                tempLB.Items.AddRange(My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run-").GetValueNames())
                For registry = 0 To tempLB.Items.Count - 1
                    iniBlocked.Write(tempLB.Items(registry), "from", "RC")
                Next
            Catch ex As Exception
            End Try

            'Program FA-Blocked
            Try
                startupPath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup", "nothing")
                ' The blocked folder is the same Startup path with "-" appended, e.g.
                ' "...\Startup-".
                startupPath = startupPath & "-"
                For programs = 1 To My.Computer.FileSystem.GetFiles(startupPath).Count
                    iniBlocked.Write(My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(startupPath)(programs - 1)).Name, "from", "FA")
                Next
            Catch ex As Exception
            End Try

            'Program FC-Blocked
            Try
                startupPath = Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "-"
                For programs = 1 To My.Computer.FileSystem.GetFiles(startupPath).Count
                    iniBlocked.Write(My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(startupPath)(programs - 1)).Name, "from", "FC")
                Next
            Catch ex As Exception
            End Try

            ' desktop.ini is a hidden shell file often present in Startup folders, so it is
            ' dropped rather than listed as a program.
            iniItems.DeleteSection("desktop.ini")
            iniBlocked.DeleteSection("desktop.ini")

            'nahrávání _Items_
            For sectionItem = 0 To iniItems.GetSectionNames().Count - 1
                lbSeznam.Items.Add(iniItems.GetSectionNames()(sectionItem))
            Next
            'nahrávání _Blocked_
            For sectionItem = 0 To iniBlocked.GetSectionNames().Count - 1
                lbBlocked.Items.Add(iniBlocked.GetSectionNames()(sectionItem))
            Next

            ' Shows the blocked share, truncated: 3 blocked and 9 allowed gives Int(3 / 12 * 100)
            ' = 25. With no entries at all, / gives 0/0 as a Double NaN rather than raising an
            ' error.
            pbStatistika.Text = Int(lbBlocked.Items.Count / (lbSeznam.Items.Count + lbBlocked.Items.Count) * 100)
            lblPovolené.Text = lbSeznam.Items.Count & " povolených programů"
            lblBlokované.Text = lbBlocked.Items.Count & " blokovaných programů"

            ' These counts are what Form1_Load shows on the next start before any scan.
            ini.Write("Stat", "BItems", lbBlocked.Items.Count)
            ini.Write("Stat", "AItems", lbSeznam.Items.Count)

            Try
                ' RunWorkerAsync throws if the worker is still busy, so re-selecting the tab
                ' during a load is absorbed here.
                bgwLoadWeb.RunWorkerAsync()
            Catch ex As Exception
            End Try

            lbSeznam.SelectedIndex = -1
            lbBlocked.SelectedIndex = -1

            ' Both indexes were just set to -1, so this branch always runs and shows the
            ' placeholder title.
            If lbSeznam.SelectedIndex = -1 And lbBlocked.SelectedIndex = -1 Then
                lblNázev.Text = "Program"
                lblFullPath.Text = ""
            End If
        End If
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Saved coordinates default to 150,150 when no value is stored.
        Me.Location = New Point(ini.ReadInteger("General", "LocX", 150), ini.ReadInteger("General", "LocY", 150))

        ' Only the top-left corner is checked, against the primary working-area size: X = 2000 on
        ' a 1920-wide area is reset to 0,0.
        If Me.Location.X < 0 Or Me.Location.X > My.Computer.Screen.WorkingArea.Width _
        Or Me.Location.Y < 0 Or Me.Location.Y > My.Computer.Screen.WorkingArea.Height Then
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show("Pravděpodobně došlo k chybnému umístění okna. Jeho pozice byla resetována", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Location = New Point(0, 0)
        End If
        Me.Size = New Size(ini.ReadInteger("General", "SizX", Me.Size.Width), ini.ReadInteger("General", "SizY", Me.Size.Height))
        ' Opacity is stored as a percentage, e.g. 80 becomes 0.8.
        Me.Opacity = ini.ReadInteger("General", "Opac", 100) / 100

        numOpacity.Value = ini.ReadInteger("General", "Opac", 100)
        ' The string read back is converted implicitly to Boolean, so the stored text must be
        ' "True" or "False".
        chbOnTop.Checked = ini.ReadString("General", "OnTop", False)
        KryptonComboBox3.SelectedIndex = ini.ReadInteger("General", "StartTab", 0)
        chbInTask.Checked = ini.ReadString("General", "OnTask", True)
        chbHideToSysTray.Checked = ini.ReadString("General", "HideToSysTray", False)

        SplitContainer1.SplitterDistance = ini.ReadInteger("GeneralP1", "PanV", 214)

        lblBItems.Text = ini.ReadString("Stat", "BItems", "-?-")
        lblAItems.Text = ini.ReadString("Stat", "AItems", "-?-")
        Try
            ' Allowed share of all entries: A = 9, B = 3 gives 900 / 12 = 75%. The
            ' string-plus-number addition is numeric. With the "-?-" defaults, the conversion
            ' throws and the Catch shows "-?-".
            lblPoměr.Text = Int((100 * Int(lblAItems.Text)) / Int(lblAItems.Text + Int(lblBItems.Text))) & "%"
        Catch ex As Exception
            lblPoměr.Text = "-?-"
        End Try


        ' This runs last, after the stat labels are filled. When StartTab is 1, changing the index
        ' raises SelectedPageChanged, so the scan runs at startup.
        XtraTabControl2.SelectedTabPageIndex = ini.ReadInteger("General", "StartTab", 0)

    End Sub
#End Region
End Class
