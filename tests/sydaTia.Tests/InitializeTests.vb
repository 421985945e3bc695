''' <summary>
''' Checks that the record structures nested in clsCalculateStructure reset correctly through
''' Initialize. Each test runs InitializeEach over a group of type names, which fails on a name that
''' is not a nested type. It then dirties a few fields of one record and checks the values, array
''' sizes and nested records left after the reset. KeptByInitialize covers fields that need a
''' type-matched stale value, and an empty result means every listed field changed.
''' </summary>
Public Class InitializeTests
    <Fact>
    Public Sub ReceiptAndPaymentRecordsReset()
        ' This only proves that Initialize runs without throwing on a fresh value of each type.
        ' The values it leaves are checked below for one record per group.
        InitializeEach("reSnRecord stSubRecord stRecord slRecord tongJangRecord cashRecord cardRecord misuRecord " &
                       "skRecord MediSunapRecord snRecord")
        Dim sn As New clsCalculateStructure.snRecord
        ' A nested total and a field of a nested record are dirtied, which shows that Initialize
        ' resets nested records as well as top-level fields.
        sn.Str.totalR.Bon = 5
        sn.MediSunapR.PayID = "P1"
        sn.Initialize()
        Assert.Equal("", sn.MediSunapR.PayID)
        ' Saup and snAuto get a stale value matched to their type, and Initialize must change both
        ' for the result to be an empty string.
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.MediSunapRecord, "Saup snAuto"))
        Assert.Equal(0.0, sn.Str.totalR.Bon)
        ' After a reset the two amount arrays hold six elements each, and DetailRecords and
        ' SpecialtyRecords hold exactly one element.
        Assert.Equal(6, sn.Str.gKumak.Length)
        Assert.Equal(6, sn.Str.bKumak.Length)
        Assert.Equal(1, sn.DetailRecords.Length)
        Assert.Equal(1, sn.SpecialtyRecords.Length)
        Assert.Equal("", sn.cashR.Saup)
        ' Some text fields, such as dataIndex here and Duty below, reset to "0" rather than "", so
        ' each field's default has to be checked on its own.
        Assert.Equal("0", sn.dataIndex)
    End Sub

    <Fact>
    Public Sub RegistrationRecordsReset()
        InitializeEach("wjtRecord wjRecord bhRecord ittRecord itRecord ichRecord bshRecord PatientDataForGan " &
                       "careSupplyRecord message4Record message4InRecord")
        Dim itt As New clsCalculateStructure.ittRecord
        ' All three doc fields get nonblank values, so a field that Initialize skipped would still
        ' show its old text.
        itt.docJinchal = "1" : itt.docKind = "2" : itt.docMeonheo = "12345"
        itt.Initialize()
        Assert.Equal("", itt.docJinchal)
        Assert.Equal("", itt.docKind)
        Assert.Equal("", itt.docMeonheo)
        Assert.Equal("0", itt.Duty)
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.wjtRecord, "bhEtc1"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.wjRecord, "MediHomeNoSend"))
    End Sub

    <Fact>
    Public Sub ClinicalRecordsReset()
        InitializeEach("jcRecord jnRecord jrRecord jsRecord jyRecord kbRecord ddRecord hCheopDataRecord " &
                       "hCheopDataListRecord infectListRecord prnRecords kcRecord ayRecord")
        Dim jy As New clsCalculateStructure.jyRecord
        jy.ReIn = "Y"
        jy.Initialize()
        ' After a reset Sanjung holds ten elements and cgR holds one, while drgPer becomes 1.0
        ' rather than zero.
        Assert.Equal(10, jy.Sanjung.Length)
        Assert.Equal(1, jy.cgR.Length)
        Assert.Equal(1.0, jy.drgPer)
        Assert.Equal("0", jy.notWDrg)
        Assert.Equal("", jy.ReIn)
        ' The stale value depends on the field type: strings get "stale", Booleans get True,
        ' Object fields get a new object, and other types get 7 converted to that type. A count
        ' reset to 0 therefore no longer equals 7 and drops out of the result.
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.jyRecord, "pYsCode spMyung Kind _User10 obj inputNs Dual"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.jrRecord,
                                          "BenefitTotal ToJinchal jdTime jdRequest jdConsult FromJinchal Status Consult"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.ayRecord, "Sw29 Sw52 Sw53 msg4SpecialCode"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.kcRecord, "kcTime"))
        Dim ay As New clsCalculateStructure.ayRecord
        ay.Initialize()
        ' Naewonil gets 32 text slots with index 15 reading "0". kbysR gets a 301-element amount
        ' array and hkR gets 21 rows, so Initialize also sizes arrays inside nested records.
        Assert.Equal(32, ay.Naewonil.Length)
        Assert.Equal("0", ay.Naewonil(15))
        Assert.Equal(301, ay.kbysR.KiToYsAmounts.Length)
        Assert.Equal(21, ay.hkR.GetLength(0))
        Assert.Equal("0", ay.totR.bonGubun)
    End Sub

    <Fact>
    Public Sub LoadedDdRecordResetsToBlank()
        ' The record starts from a loaded row (chart "C1", dup 2, ilto "1.5", seq 7), and two
        ' in-memory fields are then set. The asserts show that Initialize wipes both the row data
        ' and that runtime state.
        Dim dd As New clsCalculateStructure.ddRecord(Row("dd_", "", DBNull.Value, "chart", "C1", "dup", 2, "ilto", "1.5", "seq", 7))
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
    Public Sub ClaimRecordsReset()
        ' The claim group mixes Record- and Structure-suffixed types, and InitializeEach reports
        ' the first name it cannot find.
        InitializeEach("giRecord gtRecord gcRecord geRecord gnRecord gsRecord gyRecord samFileRecord chasuRecord " &
                       "simsaBatchRecord checkSubjectListRecord prescriptionCodeRecord chamgoRecord ysCodeListRecord " &
                       "simsaCheckRecord simsaDetailStructure simsaCalculateStructure sjrStructure sjcStructure " &
                       "sjsStructure skbStructure sjyStructure rvInListStructure rvListStructure rvDisStructure " &
                       "rvRefStructure rvTrStructure rvPrStructure rvSubjectListStructure rvDetailStructure " &
                       "rvCalculateStructure")
        Dim pc As New clsCalculateStructure.prescriptionCodeRecord
        pc.Jt007Code = "J07" : pc.Jt017Code = "J17"
        pc.Initialize()
        Assert.Equal("", pc.Jt007Code)
        Assert.Equal("", pc.Jt017Code)
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.simsaCalculateStructure, "toyakIlsu"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.rvCalculateStructure, "toyakIlsu"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.gnRecord, "DrgPercent"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.checkSubjectListRecord, "Symd Eymd"))
        Dim rv As New clsCalculateStructure.rvCalculateStructure
        rv.Initialize()
        ' After a reset rvdS holds one element, usrR is not Nothing, and the nested itR reads Duty
        ' "0", so the nested records are initialized too.
        Assert.Equal(1, rv.rvdS.Length)
        Assert.NotNull(rv.usrR)
        Assert.Equal("0", rv.itR.Duty)
        Dim sc As New clsCalculateStructure.simsaCheckRecord
        sc.Initialize()
        ' KumakMatrix is expected to be 21 by 11, the same shape as hkR in calculateDateRecord.
        Assert.Equal(21, sc.KumakMatrix.GetLength(0))
        Assert.Equal(11, sc.KumakMatrix.GetLength(1))
        Assert.Equal(1, sc.gcR.Length)
        ' drgGonghyu resets to "N", which is another field whose default is neither "" nor "0".
        Assert.Equal("N", sc.totR.drgGonghyu)
        Dim scs As New clsCalculateStructure.simsaCalculateStructure
        scs.Initialize()
        Assert.Equal(1, scs.Details.Length)
        Assert.Equal("0", scs.Item.Duty)
    End Sub

    <Fact>
    Public Sub CalculationRecordsReset()
        InitializeEach("wysRecord checkRecord swRecord hKumakRecord kibonRecord hospitalInfoDateRecord " &
                       "jj006ChamgoRecord bedGubunRecord treatmentRecord diseaseRecord snTotalSubRecord snTotalRecord " &
                       "totalRecord accountPatientInfoRecord calculateListRecord accountCalculateRecord " &
                       "calculateDateRecord accountDetailRecord accountInfoRecord termListRecord " &
                       "accountReceiptRecord drgBaseRecord")
        Dim tot As New clsCalculateStructure.totalRecord
        tot.drgJaeryoAdd = True : tot.dgrJaeryoAdd = True
        tot.Initialize()
        Assert.False(tot.drgJaeryoAdd)
        Assert.False(tot.dgrJaeryoAdd)
        Assert.Equal("0", tot.bonGubun)
        ' A numeric field such as jinHaesu is set to Convert.ChangeType(7, its type). Initialize
        ' must leave something other than 7 for the name to drop out of the result.
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.totalRecord, "pregDayKumak jinHaesu disJinHaesu disJinKumak"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.accountCalculateRecord, "toyakIlsu"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.wysRecord, "maxSoato Pojang"))
        Assert.Equal("", KeptByInitialize(New clsCalculateStructure.treatmentRecord, "Bohoon"))
        Dim cd As New clsCalculateStructure.calculateDateRecord
        cd.Initialize()
        ' hkR is 21 by 11 here as well, and kbysR gets a 301-element YsToKiAmounts array, the same
        ' size as KiToYsAmounts in ayRecord.
        Assert.Equal(21, cd.hkR.GetLength(0))
        Assert.Equal(11, cd.hkR.GetLength(1))
        Assert.Equal(1, cd.jyR.Length)
        Assert.Equal("0", cd.jrR.Duty)
        Assert.Equal(301, cd.kbysR.YsToKiAmounts.Length)
        Dim ac As New clsCalculateStructure.accountCalculateRecord
        ac.Initialize()
        Assert.Equal(1, ac.adsR.Length)
        Assert.Equal(21, ac.hkR.GetLength(0))
        Assert.Equal("0", ac.itR.Duty)
        Dim ar As New clsCalculateStructure.accountReceiptRecord
        ar.Initialize()
        Assert.Equal(1, ar.tlR.Length)
        Assert.Equal("0", ar.totR.bonGubun)
        Dim ad As New clsCalculateStructure.accountDetailRecord
        ad.Initialize()
        Assert.Equal(1, ad.dclR.Length)
        Assert.Equal(1, ad.ddlR.Length)
    End Sub

    <Fact>
    Public Sub FeeTableAndPrintRecordsReset()
        InitializeEach("sugaStructure yakgaStructure jaeryoStructure ysStructure jkStructure hjkStructure " &
                       "hysStructure detailListRecord detailCodeListRecord detailItemListRecord " &
                       "detailDiseaseListRecord detailPrintRecord")
        Dim dp As New clsCalculateStructure.detailPrintRecord
        ' Only a nested amount is dirtied, and its reset to 0.0 shows that Initialize reaches into
        ' TotalSubRecord.
        dp.TotalSubRecord.bonKumak = 5
        dp.Initialize()
        Assert.Equal(0.0, dp.TotalSubRecord.bonKumak)
        Assert.Equal("0", dp.hanCheck)
        Assert.Equal(1, dp.DetailCodeRecords.Length)
        Dim di As New clsCalculateStructure.detailItemListRecord
        di.WeightedDrgSubtotal.chongKumak = 5
        di.Initialize()
        Assert.Equal(0.0, di.WeightedDrgSubtotal.chongKumak)
        Dim su As New clsCalculateStructure.sugaStructure
        su.Initialize()
        Assert.Equal("0", su.Gonghyu)
    End Sub
End Class
