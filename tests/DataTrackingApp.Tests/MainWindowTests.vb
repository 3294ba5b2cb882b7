Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly scratch As String = Ui.NewScratch()
    Private Const dir As String = "C:/EvraNo Data Tracking Apps/"
    Private Const dirv3 As String = dir & "EvraNo Data Tracking Apps v3/"

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Reset_forms()
    End Sub

    <Fact>
    Public Sub Start_makes_the_folder_tree_and_labels_the_custom_buttons()
        Dim main = Ui.Start_main(Ui.Click("Continue to Apps"))
        For Each folder In {dirv3 & "customnames", dirv3 & "settings", dirv3 & "print", dir & "EvraNo Custom 1/key"}
            Assert.True(Directory.Exists(folder), folder)
        Next
        Assert.Equal("Custom 3", main.Button33.Text)

        File.WriteAllText(dirv3 & "customnames/name3.txt", "Garden Log" & vbLf)
        Ui.Reset_forms()
        main = Ui.Start_main(Ui.Click("Continue to Apps"))
        Assert.Equal("Garden Log", main.Button33.Text)
        Assert.Equal("Custom 1", main.Button31.Text)
        Assert.Equal("Custom 10", main.Button40.Text)
    End Sub
End Class
