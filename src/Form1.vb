' Declares the designer-side half of the main form: a Krypton-styled window whose controls are
' held as WithEvents fields so Handles clauses can bind to their events, plus form-level state
' shared across the class. Field initializers open three IniReader instances on files beside the
' executable and set counters and flags before the constructor builds the controls through
' InitializeComponent.
Imports Gold_StartUpControl.workIni
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.Interop
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base form is disposed even if releasing components throws;
        ' components is disposed only on the explicit disposing path, not during finalization, and
        ' is skipped when it is Nothing.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are assigned by InitializeComponent; WithEvents lets methods with Handles
    ''' clauses attach to each control's events, and reassigning a field moves those handlers to the
    ''' new control.
    ''' </summary>
    Friend WithEvents lblFullPath As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup3 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel44 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDetail02 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel47 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDetail03 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel49 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup15 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel38 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonComboBox3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel105 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroup6 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rtbBox As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents KryptonGroup7 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chbReseter As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton7 As ComponentFactory.Krypton.Toolkit.KryptonButton

    ''' <summary>
    ''' Each path is built from the application's directory rather than the current working
    ''' directory, so the files resolve the same way however the program is launched; these
    ''' initializers run before the constructor body.
    ''' </summary>
    Dim ini As New IniReader(My.Application.Info.DirectoryPath & "\set.ini")
    Dim iniItems As New IniReader(My.Application.Info.DirectoryPath & "\tempItems.ini")
    Dim iniBlocked As New IniReader(My.Application.Info.DirectoryPath & "\tempBlocked.ini")
    ''' <summary>
    ''' Set once per form instance: actPokusůZbývá starts at 7 and aktivováno at False, while
    ''' MYjumplist stays Nothing until assigned.
    ''' </summary>
    Dim actPokusůZbývá As Integer = 7, pcverze As String = "2.1", oznaceniprogramu As String = "9421", aktivováno As Boolean = False, MYjumplist As JumpList
    ''' <summary>
    ''' nwebbrowser is created with the form by this initializer, not by the designer, so it is not
    ''' part of the components container.
    ''' </summary>
    Dim CommandInputArg As String = "", ikona As Image, focusFromSeznams As Boolean = False, nwebbrowser As New WebBrowser

#Region "Inicializace"
    ''' <summary>
    ''' InitializeComponent runs first so the WithEvents control fields are populated before any
    ''' other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region
End Class
