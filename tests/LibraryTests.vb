Public Class LibraryTests

    <Fact>
    Public Sub EveryCategoryTreeIsBuiltThroughClass1()
        Dim form_ = MainForm
        For tree_ As Integer = 0 To 11
            Assert.True(VellaRen.Declarations.myCommandsTreE_(tree_).Count > 0, "tree " & tree_)
        Next
        Assert.Equal("Cscript Prnjobs.vbs", VellaRen.Declarations.myCommandsTreE_(8).Item(0).Switch)
    End Sub

End Class
