' Orders FileInfo objects by file name only, for sorts that take a non-generic IComparer.
Imports System.IO
Imports System.Collections

Public Class clsCompareFileInfo
    Implements IComparer
    Public Sub New()

    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim File1 As System.IO.FileInfo = CType(x, System.IO.FileInfo)
        Dim File2 As System.IO.FileInfo = CType(y, System.IO.FileInfo)
        ' The comparison is culture-sensitive and case-sensitive and ignores the directory, so
        ' same-named files in different folders compare equal.
        Return String.Compare(File1.Name, File2.Name)
    End Function

End Class
