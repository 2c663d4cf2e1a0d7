' Stand-in for the Windows taskbar of the Windows API Code Pack, which no registry serves: the
' jump list holds its categories and links, and Refresh prints them to standard output.
Namespace Microsoft.WindowsAPICodePack.Taskbar

    Public Class JumpListLink
        Public Sub New(pathValue As String, titleValue As String)
            Path = pathValue
            Title = titleValue
        End Sub

        Public Property Path As String
        Public Property Title As String
        Public Property Arguments As String
    End Class

    Public Class JumpListCustomCategory
        Public Sub New(categoryName As String)
            Name = categoryName
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Links As New List(Of JumpListLink)

        Public Sub AddJumpListItems(ParamArray items As JumpListLink())
            Links.AddRange(items)
        End Sub
    End Class

    Public Class JumpList
        Private ReadOnly categories As New List(Of JumpListCustomCategory)

        Public Shared Function CreateJumpList() As JumpList
            Return New JumpList()
        End Function

        Public Sub ClearAllUserTasks()
            ' Clears the custom categories here; the Code Pack's ClearAllUserTasks clears only the
            ' user tasks.
            categories.Clear()
        End Sub

        Public Sub AddCustomCategories(ParamArray customCategories As JumpListCustomCategory())
            categories.AddRange(customCategories)
        End Sub

        Public Sub Refresh()
            For Each category In categories
                Console.WriteLine("[" & category.Name & "]")
                For Each link In category.Links
                    Console.WriteLine(link.Title & ": " & link.Path & " " & link.Arguments)
                Next
            Next
        End Sub
    End Class

End Namespace
