' Stand-in for Microsoft Word, which is a host program that cannot run here. It holds only the
' members the program calls: Documents.Open checks that the document is there, as Word does, and
' Visible = True stands for showing the open documents to the user: their paths are printed.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    <ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Property Documents As New Documents()

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each document In Documents.Opened
                        Console.WriteLine(document.FullName)
                    Next
                End If
            End Set
        End Property
        Private _visible As Boolean
    End Class

    Public Class Documents
        Friend ReadOnly Opened As New List(Of Document)

        Public Function Open(FileName As Object) As Document
            Dim path = System.IO.Path.GetFullPath(CStr(FileName))
            If Not File.Exists(path) Then Throw New COMException("Word cannot find " & path)
            Dim document As New Document(path)
            Opened.Add(document)
            Return document
        End Function
    End Class

    Public Class Document
        Friend Sub New(fullName As String)
            Me.FullName = fullName
        End Sub

        Friend ReadOnly Property FullName As String
    End Class

End Namespace
