Public Class MainWindowTests
    Inherits Scratch_test

    <Fact>
    Public Sub Start_makes_the_folder_tree_and_labels_the_custom_buttons()
        Dim main = Ui.Start_fresh()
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
