''' <summary>
''' Stand-in for the Windows shell's folder picker (the COM object "Shell.Application"), which
''' this machine lacks. CreateObject("Shell.Application") finds it through its ProgId. Only
''' BrowseForFolder is here: it shows a WinForms FolderBrowserDialog and returns Nothing on
''' Cancel, else the chosen folder, whose Items.Item.Path is its path.
''' </summary>
<System.Runtime.InteropServices.ProgId("Shell.Application")> _
Public Class ShellApplication
    Public Function BrowseForFolder(ByVal Hwnd As Object, ByVal Title As Object, ByVal Options As Object, ByVal RootFolder As Object) As Object
        Dim dlgFolder As New FolderBrowserDialog
        dlgFolder.Description = Title
        If dlgFolder.ShowDialog() = DialogResult.Cancel Then
            Return Nothing
        End If
        Return New ShellFolder(dlgFolder.SelectedPath)
    End Function
End Class

''' <summary>
''' The folder BrowseForFolder returns; Items.Item leads back to the folder itself, as the
''' shell's own folder object does when Item is given no index.
''' </summary>
Public Class ShellFolder
    Private strPath As String

    Public Sub New(ByVal Path As String)
        strPath = Path
    End Sub
    ReadOnly Property Items() As ShellFolder
        Get
            Return Me
        End Get
    End Property
    ReadOnly Property Item() As ShellFolder
        Get
            Return Me
        End Get
    End Property
    ReadOnly Property Path() As String
        Get
            Return strPath
        End Get
    End Property
End Class
