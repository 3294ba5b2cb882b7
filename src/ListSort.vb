''' <summary>
''' Orders FileInfo items by the record list's columns. The code's tens digit picks the column:
''' 1 the name after "_tg_", 2 the type fill_list shows, 3 the stage before "_tg_", 4 the
''' LastWriteTime, 5 the name after "_tg_" (the to-do and done lists). A code ending in 1 sorts
''' descending. Any other code sorts by the whole name, ascending.
''' </summary>
Public Class ListSort
    Implements IComparer

    Private sort_num As Integer

    Public Sub New(ByVal sort_num As Integer)
        Me.sort_num = sort_num
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim File1 As IO.FileInfo = CType(x, IO.FileInfo)
        Dim File2 As IO.FileInfo = CType(y, IO.FileInfo)
        Dim result As Integer
        Select Case sort_num
            Case 10, 11, 51
                result = String.Compare(after_tag(File1.Name), after_tag(File2.Name))
            Case 20, 21
                result = String.Compare(file_type(File1), file_type(File2))
            Case 30, 31
                result = String.Compare(stage(File1.Name), stage(File2.Name))
            Case 40, 41
                result = Date.Compare(File1.LastWriteTime, File2.LastWriteTime)
            Case Else
                Return String.Compare(File1.Name, File2.Name)
        End Select
        If sort_num Mod 10 = 1 Then
            Return -result
        End If
        Return result
    End Function

    Private Function after_tag(ByVal name As String) As String
        If name.IndexOf("_tg_") = -1 Then
            Return name
        End If
        Return name.Substring(name.IndexOf("_tg_") + 4)
    End Function

    Private Function stage(ByVal name As String) As String
        If name.IndexOf("_tg_") = -1 Then
            Return ""
        End If
        Return name.Substring(0, name.IndexOf("_tg_"))
    End Function

    ''' <summary>
    ''' The same rule as fill_list: anything not ending in "xml" after the last dot is an
    ''' attachment, and a record with a copy under enc/ is encrypted.
    ''' </summary>
    Private Function file_type(ByVal file As IO.FileInfo) As String
        If Not file.Name.Substring(file.Name.LastIndexOf(".") + 1) = "xml" Then
            Return "attachment"
        ElseIf IO.File.Exists(file.DirectoryName & "/enc/" & file.Name) Then
            Return "data_encrypted"
        End If
        Return "data"
    End Function

End Class
