' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.FileListBox (the VB6 compatibility library can't be had here):
' a ListBox whose Path lists the names of the files there that match Pattern.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits System.Windows.Forms.ListBox

        Private folder As String = ""

        Public Property Pattern As String = "*.*"

        Public Property Path As String
            Get
                Return folder
            End Get
            Set(value As String)
                folder = value
                Items.Clear()
                For Each file As String In System.IO.Directory.GetFiles(value, Pattern)
                    Items.Add(System.IO.Path.GetFileName(file))
                Next
            End Set
        End Property
    End Class

End Namespace
