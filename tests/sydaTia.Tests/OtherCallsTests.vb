''' <summary>
''' Checks that the three data sets of calculateDataSetRecord can be created all together or one at
''' a time. It also checks that each per-set reset clears its own set while the sets checked
''' alongside it stay.
''' </summary>
Public Class OtherCallsTests
    <Fact>
    Public Sub DataSetsAreCreatedAndClearedOneByOne()
        Dim cds As New clsCalculateStructure.calculateDataSetRecord
        cds.DSCreate()
        Assert.NotNull(cds.baseDS)
        Assert.NotNull(cds.ibwonDS)
        Assert.NotNull(cds.jinryoDS)
        cds.baseDSInitialize()
        Assert.Null(cds.baseDS)
        Assert.NotNull(cds.ibwonDS)
        Assert.NotNull(cds.jinryoDS)
        ' Initialize clears ibwonDS and jinryoDS, and baseDS was already cleared above.
        cds.Initialize()
        Assert.Null(cds.ibwonDS)
        Assert.Null(cds.jinryoDS)
        cds.baseDSCreate() : cds.ibwonDSCreate()
        Assert.NotNull(cds.baseDS)
        Assert.NotNull(cds.ibwonDS)
        Assert.Null(cds.jinryoDS)
        cds.jinryoDSCreate() : cds.jinryoDSInitialize()
        Assert.Null(cds.jinryoDS)
        cds.ibwonDSInitialize()
        Assert.Null(cds.ibwonDS)
        Assert.NotNull(cds.baseDS)
    End Sub

    <Fact>
    Public Sub MedicationRecordHasSevenSlots()
        Dim md As New clsCalculateStructure.mdRecord(True)
        ' Each of the five per-slot arrays of mdRecord must hold seven elements.
        For Each slots In {md.Chk, md.User, md.Time, md.Sign, md.Cert}
            Assert.Equal(7, slots.Length)
        Next
    End Sub
End Class
