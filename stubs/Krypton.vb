' Stand-in for ComponentFactory Krypton Toolkit, which no registry serves. Each control is the
' matching Windows Forms control, with only the members that Gold_StartUpControl calls.
Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonForm
        Inherits Form

        Private loaded As Boolean

        ''' <summary>Load is raised once, as on Windows; Mono raises it again whenever it recreates the window.</summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            If loaded Then Return
            loaded = True
            MyBase.OnLoad(e)
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
    End Class

    Public Class KryptonManager
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    Public Class KryptonLabel
        Inherits Label
    End Class

    Public Class KryptonButton
        Inherits Button
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox
    End Class

    Public Class KryptonListBox
        Inherits ListBox
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
    End Class

    Public Class KryptonMaskedTextBox
        Inherits MaskedTextBox
    End Class

    ''' <summary>Its plain text loads and saves as on Windows, line breaks and all, which Mono's RichTextBox drops.</summary>
    Public Class KryptonRichTextBox
        Inherits RichTextBox

        Public Shadows Sub LoadFile(path As String, fileType As RichTextBoxStreamType)
            Text = IO.File.ReadAllText(path, TextEncoding(fileType))
        End Sub

        Public Shadows Sub SaveFile(path As String, fileType As RichTextBoxStreamType)
            IO.File.WriteAllText(path, Text, TextEncoding(fileType))
        End Sub

        Private Shared Function TextEncoding(fileType As RichTextBoxStreamType) As System.Text.Encoding
            ' Any type but UnicodePlainText uses the system's default encoding as plain text, so
            ' RichText loads the RTF markup itself as text, unlike the real control, which parses
            ' it.
            Return If(fileType = RichTextBoxStreamType.UnicodePlainText, System.Text.Encoding.Unicode, System.Text.Encoding.Default)
        End Function
    End Class

    Public Class KryptonTrackBar
        Inherits TrackBar
    End Class

    Public Class KryptonCheckButton
        Inherits CheckBox

        Public Sub New()
            Appearance = Windows.Forms.Appearance.Button
        End Sub
    End Class

    ''' <summary>The group's background colour, as StateCommon.Back.Color1 sets it.</summary>
    Public Class PaletteBack
        Private ReadOnly owner As Control

        Public Sub New(owner As Control)
            Me.owner = owner
        End Sub

        Public Property Color1 As Color
            Get
                Return owner.BackColor
            End Get
            Set(value As Color)
                owner.BackColor = value
            End Set
        End Property
    End Class

    Public Class PaletteDouble
        Public Sub New(owner As Control)
            Back = New PaletteBack(owner)
        End Sub

        Public ReadOnly Property Back As PaletteBack
    End Class

    ''' <summary>A bordered group whose children go into its Panel.</summary>
    Public Class KryptonGroup
        Inherits Control

        Public Sub New()
            Panel = New KryptonPanel With {.Dock = DockStyle.Fill, .BorderStyle = BorderStyle.FixedSingle}
            Controls.Add(Panel)
            StateCommon = New PaletteDouble(Panel)
        End Sub

        Public ReadOnly Property Panel As KryptonPanel
        Public ReadOnly Property StateCommon As PaletteDouble
    End Class

    ''' <summary>Its buttons; checking one of them unchecks the others.</summary>
    Public Class KryptonCheckButtonCollection
        Inherits ObjectModel.Collection(Of KryptonCheckButton)

        Protected Overrides Sub InsertItem(index As Integer, item As KryptonCheckButton)
            MyBase.InsertItem(index, item)
            AddHandler item.CheckedChanged, AddressOf ButtonCheckedChanged
        End Sub

        Private Sub ButtonCheckedChanged(sender As Object, e As EventArgs)
            ' Clicking the checked button unchecks it and leaves none checked, unlike Krypton's
            ' check set, where with AllowUncheck off by default it stays checked.
            If Not CType(sender, KryptonCheckButton).Checked Then Return
            For Each other In Me
                If other IsNot sender Then other.Checked = False
            Next
        End Sub
    End Class

    Public Class KryptonCheckSet
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property CheckButtons As New KryptonCheckButtonCollection
    End Class

    Public NotInheritable Class KryptonMessageBox
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, Optional icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

End Namespace
