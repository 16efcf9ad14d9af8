<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainWindowTests
    <Fact>
    Public Sub ButtonsOpenTheRecordChooserOfTheirKind()
        Dim main As New Igoclub()
        main.Show()
        Assert.NotNull(main.Picture1.Image)
        ' Each kind button must open a Kifusentaku whose caption names that kind. Last picks the
        ' newest chooser, and closing it keeps the next lookup unambiguous.
        For Each pick In {(main.Taikyoku, "囲碁対局"), (main.Zyouseki, "定石"), (main.Tsumego, "詰碁")}
            pick.Item1.PerformClick()
            Dim chooser = Application.OpenForms.OfType(Of Kifusentaku)().Last()
            Assert.Equal(pick.Item2, chooser.Text)
            chooser.Close()
        Next
        main.Close()
    End Sub
End Class
