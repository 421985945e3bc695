Public Class JsRecordTests
    <Fact>
    Public Sub NewReadsPresentColumnsAndDefaultsMissingOnes()
        Dim t As New DataTable()
        t.Columns.Add("js_saup")
        t.Columns.Add("js_etc7")
        Dim r = t.Rows.Add(" 01 ", "note 7")
        Dim js As New clsCalculateStructure.jsRecord(r)
        Assert.Equal("01", js.Saup)
        Assert.Equal("note 7", js.ExtraField7)
        Assert.Equal("", js.Chart)
        Assert.Equal(0, js.DuplicateCount)
    End Sub
End Class
