''' <summary>
''' Tree node carrying a Yes/No flag, No by default, read and set through SubFolder; Yes and No are
''' backed by True and False.
''' </summary>
Public Class FolderNode
    Inherits System.Windows.Forms.TreeNode
    Private SubFolderAdded As Added = Added.No

    Public Enum Added
        Yes = True
        No = False
    End Enum
    Public Property SubFolder() As Added
        Get
            Return SubFolderAdded
        End Get
        Set(ByVal Value As Added)
            SubFolderAdded = Value
        End Set
    End Property
End Class
