' Stand-in for the WScript.Shell COM object, which Mono does not have: CreateObject("WScript.Shell")
' finds this class by its ProgId. CreateShortcut reads a shortcut's target from the .lnk file
' (the Shell Link format's LinkInfo local base path and common path suffix).
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace WScriptStandIn

    <ComVisible(True), ProgId("WScript.Shell")>
    Public Class WshShell
        Public Function CreateShortcut(path As String) As WshShortcut
            Return New WshShortcut(File.ReadAllBytes(path))
        End Function
    End Class

    Public Class WshShortcut
        Private Const HasLinkTargetIDList As Integer = &H1
        Private Const HasLinkInfo As Integer = &H2
        Private Const VolumeIDAndLocalBasePath As Integer = &H1

        Public Sub New(link As Byte())
            If link.Length < &H4C OrElse BitConverter.ToInt32(link, 0) <> &H4C Then
                Throw New InvalidDataException("Not a shell link")
            End If
            Dim flags = BitConverter.ToInt32(link, &H14)
            Dim offset = &H4C
            If (flags And HasLinkTargetIDList) <> 0 Then offset += 2 + BitConverter.ToUInt16(link, offset)
            If (flags And HasLinkInfo) = 0 Then
                TargetPath = ""
                Return
            End If
            Dim infoFlags = BitConverter.ToInt32(link, offset + 8)
            If (infoFlags And VolumeIDAndLocalBasePath) = 0 Then
                TargetPath = ""
                Return
            End If
            TargetPath = ReadString(link, offset + BitConverter.ToInt32(link, offset + 16)) &
                ReadString(link, offset + BitConverter.ToInt32(link, offset + 24))
        End Sub

        Public ReadOnly Property TargetPath As String

        Private Shared Function ReadString(link As Byte(), start As Integer) As String
            Dim finish = Array.IndexOf(link, CByte(0), start)
            Return Encoding.Default.GetString(link, start, finish - start)
        End Function
    End Class

End Namespace
