' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.FileListBox: a ListBox of the names of the
' files in Path that match Pattern.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class FileListBox
        Inherits System.Windows.Forms.ListBox

        Private PathValue As String = ""

        Public Property Pattern As String = "*.*"

        Public Property Path As String
            Get
                Return PathValue
            End Get
            Set(ByVal value As String)
                PathValue = value
                Refresh()
            End Set
        End Property

        ' Lists the folder again, as VB6's FileListBox does on Refresh.
        Public Shadows Sub Refresh()
            Dim Names As New System.Collections.Generic.List(Of String)
            For Each FullName As String In System.IO.Directory.GetFiles(PathValue, Pattern)
                Names.Add(System.IO.Path.GetFileName(FullName))
            Next
            Names.Sort(System.StringComparer.OrdinalIgnoreCase)
            Items.Clear()
            Items.AddRange(Names.ToArray())
            MyBase.Refresh()
        End Sub
    End Class
End Namespace
