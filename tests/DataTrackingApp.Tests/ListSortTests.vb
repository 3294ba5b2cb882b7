''' <summary>The record and to-do lists' orders: the tens digit picks the column, a code ending in
''' 1 reverses it.</summary>
Public Class ListSortTests
    Inherits Scratch_test

    <Fact>
    Public Sub Each_column_sorts_both_ways()
        ' The enc folder holds a file with the same name as one in records. GetFiles lists only
        ' files at the top level, so that copy never appears in the sorted result.
        Directory.CreateDirectory("records/enc")
        ' Each file gets its own year as its write time, which gives a strict oldest-to-newest
        ' order for the date sort.
        Dim dated = {Tuple.Create("untagged.xml", 2019), Tuple.Create("020-B_tg_a.xml", 2020), Tuple.Create("010-A_tg_b.pdf", 2021), Tuple.Create("010-A_tg_c.xml", 2022)}
        For Each f In dated
            File.WriteAllText("records/" & f.Item1, "")
            File.SetLastWriteTime("records/" & f.Item1, New Date(f.Item2, 1, 1))
        Next
        File.WriteAllText("records/enc/010-A_tg_c.xml", "")
        Dim order = Function(code As Integer) As String()
                        Dim files = New DirectoryInfo("records").GetFiles()
                        ' The code passed to ListSort alone decides the order.
                        Array.Sort(files, New Data_Tracking_App.ListSort(code))
                        Return files.Select(Function(f) f.Name).ToArray()
                    End Function
        Assert.Equal({"020-B_tg_a.xml", "010-A_tg_b.pdf", "010-A_tg_c.xml", "untagged.xml"}, order(10))
        Assert.Equal({"untagged.xml", "010-A_tg_c.xml", "010-A_tg_b.pdf", "020-B_tg_a.xml"}, order(11))
        Assert.Equal(order(11), order(51))
        ' For codes 20, 21, 30 and 31, only the first and last names are asserted.
        Assert.Equal({"010-A_tg_b.pdf", "010-A_tg_c.xml"}, {order(20).First(), order(20).Last()})
        Assert.Equal({"010-A_tg_c.xml", "010-A_tg_b.pdf"}, {order(21).First(), order(21).Last()})
        Assert.Equal({"untagged.xml", "020-B_tg_a.xml"}, {order(30).First(), order(30).Last()})
        Assert.Equal({"020-B_tg_a.xml", "untagged.xml"}, {order(31).First(), order(31).Last()})
        ' Code 40 orders by write time, oldest first, which reproduces the order of dated; code 41
        ' reverses it.
        Assert.Equal(dated.Select(Function(f) f.Item1).ToArray(), order(40))
        Assert.Equal(dated.Select(Function(f) f.Item1).Reverse().ToArray(), order(41))
        ' Code 0 gives plain name order.
        Assert.Equal({"010-A_tg_b.pdf", "010-A_tg_c.xml", "020-B_tg_a.xml", "untagged.xml"}, order(0))
    End Sub
End Class
