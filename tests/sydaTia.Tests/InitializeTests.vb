Public Class InitializeTests
    <Fact>
    Public Sub RegistrationResetsDocMeonheo()
        Dim itt As New clsCalculateStructure.ittRecord
        itt.docMeonheo = "12345"
        itt.Initialize()
        Assert.Equal("", itt.docMeonheo)
    End Sub

    <Fact>
    Public Sub LoadedDdRecordResetsToBlank()
        Dim t As New DataTable()
        For Each c In {"dd_chart", "dd_dup", "dd_ilto", "dd_seq"}
            t.Columns.Add(c)
        Next
        Dim dd As New clsCalculateStructure.ddRecord(t.Rows.Add("C1", "2", "1.5", "7"))
        dd.SkTabSelected = True
        dd.ObjectData = New Object
        dd.Initialize()
        Assert.Equal("", dd.Chart)
        Assert.Equal("", dd.Ilto)
        Assert.Equal(0, dd.Dup)
        Assert.Equal(0L, dd.Seq)
        Assert.Equal("", dd.Username)
        Assert.False(dd.SkTabSelected)
        Assert.Null(dd.ObjectData)
    End Sub

    <Fact>
    Public Sub ClaimResetsJt017Code()
        Dim pc As New clsCalculateStructure.prescriptionCodeRecord
        pc.Jt017Code = "J17"
        pc.Initialize()
        Assert.Equal("", pc.Jt017Code)
    End Sub

    <Fact>
    Public Sub SettlementResetsDgrJaeryoAdd()
        Dim tot As New clsCalculateStructure.totalRecord
        tot.dgrJaeryoAdd = True
        tot.Initialize()
        Assert.False(tot.dgrJaeryoAdd)
    End Sub
End Class
