' Stand-in for the Windows API Code Pack jump list (Microsoft.WindowsAPICodePack.Taskbar/Shell).
' The Windows taskbar is not here, so this plain stand-in keeps the categories and links and
' Refresh writes them to standard output instead of showing them on the taskbar.
Namespace Microsoft.WindowsAPICodePack.Shell
    Public Structure IconReference
        Public Property ModuleName As String
        Public Property ResourceId As Integer
        Public Sub New(moduleName As String, resourceId As Integer)
            Me.ModuleName = moduleName
            Me.ResourceId = resourceId
        End Sub
        Public ReadOnly Property ReferencePath As String
            Get
                Return ModuleName & "," & ResourceId
            End Get
        End Property
    End Structure
End Namespace

Namespace Microsoft.WindowsAPICodePack.Taskbar
    Public Class JumpListLink
        Public Property Path As String
        Public Property Title As String
        Public Property Arguments As String = ""
        Public Property IconReference As Microsoft.WindowsAPICodePack.Shell.IconReference
        Public Sub New(pathValue As String, titleValue As String)
            Path = pathValue
            Title = titleValue
        End Sub
    End Class

    Public Class JumpListCustomCategory
        Public Property Name As String
        Public ReadOnly Property Items As New List(Of JumpListLink)
        Public Sub New(categoryName As String)
            Name = categoryName
        End Sub
        Public Sub AddJumpListItems(ParamArray items As JumpListLink())
            Me.Items.AddRange(items)
        End Sub
    End Class

    Public Class JumpList
        Public ReadOnly Property Categories As New List(Of JumpListCustomCategory)
        Public ReadOnly Property UserTasks As New List(Of JumpListLink)

        Public Shared Function CreateJumpList() As JumpList
            Return New JumpList
        End Function

        Public Sub ClearAllUserTasks()
            UserTasks.Clear()
        End Sub

        Public Sub AddUserTasks(ParamArray tasks As JumpListLink())
            UserTasks.AddRange(tasks)
        End Sub

        Public Sub AddCustomCategories(ParamArray categories As JumpListCustomCategory())
            Me.Categories.AddRange(categories)
        End Sub

        ' Prints "JumpList: <category>" and then "  <title> <arguments>" per link.
        Public Sub Refresh()
            ' Only the custom categories are printed; UserTasks are left out, whereas the Code
            ' Pack's Refresh commits the user tasks to the taskbar as well.
            For Each c In Categories
                Console.WriteLine("JumpList: " & c.Name)
                For Each l In c.Items
                    Console.WriteLine("  " & l.Title & " " & l.Arguments)
                Next
            Next
        End Sub
    End Class
End Namespace
