' Stand-in for DevExpress XtraTab and XtraEditors, which no registry serves: the tab control and
' the progress bar on the matching Windows Forms controls, with only the members that
' Gold_StartUpControl calls.
Namespace DevExpress.XtraTab

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    Public Class XtraTabPage
        Inherits TabPage

        Private pageImage As Image
        Private enabledPage As Boolean = True

        ''' <summary>A disabled page can't be selected.</summary>
        Public Property PageEnabled As Boolean
            Get
                Return enabledPage
            End Get
            Set(value As Boolean)
                enabledPage = value
                Enabled = value
            End Set
        End Property

        ''' <summary>Shown on the page's tab.</summary>
        Public Property Image As Image
            Get
                Return pageImage
            End Get
            Set(value As Image)
                pageImage = value
                Dim tabs = TryCast(Parent, TabControl)
                ' A page whose image is set before it is added to a tab control keeps the image
                ' but shows none on its tab, unlike DevExpress, where the tab shows it regardless;
                ' each set also appends another image to the list.
                If tabs Is Nothing OrElse value Is Nothing Then Return
                If tabs.ImageList Is Nothing Then tabs.ImageList = New ImageList()
                tabs.ImageList.Images.Add(value)
                ImageIndex = tabs.ImageList.Images.Count - 1
            End Set
        End Property
    End Class

    Public Class XtraTabPageCollection
        Private ReadOnly pages As TabControl.TabPageCollection

        Public Sub New(pages As TabControl.TabPageCollection)
            Me.pages = pages
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As XtraTabPage
            Get
                Return CType(pages(index), XtraTabPage)
            End Get
        End Property

        Public Sub AddRange(newPages As XtraTabPage())
            pages.AddRange(newPages)
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl

        Private previousPage As XtraTabPage

        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return New XtraTabPageCollection(MyBase.TabPages)
            End Get
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                If TabPages(value).PageEnabled Then SelectedIndex = value
            End Set
        End Property

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            If e.TabPage IsNot Nothing AndAlso Not CType(e.TabPage, XtraTabPage).PageEnabled Then e.Cancel = True
            MyBase.OnSelecting(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim page = CType(SelectedTab, XtraTabPage)
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(previousPage, page))
            previousPage = page
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A progress bar whose Text is its position; text that is no number sets 0.</summary>
    Public Class ProgressBarControl
        Inherits ProgressBar

        Public Overrides Property Text As String
            Get
                Return Value.ToString()
            End Get
            Set(text As String)
                Dim position As Integer
                Integer.TryParse(text, position)
                Value = Math.Max(Minimum, Math.Min(Maximum, position))
            End Set
        End Property
    End Class

End Namespace
