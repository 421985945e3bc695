''' <summary>
''' Checks how record constructors and dataReadFromDr turn a DataRow into fields. Row lets each test
''' choose which columns exist and what fills the others. The jc, js and dd loaders tolerate absent
''' columns, while jyRecord throws once a JyColumns column is removed. Text is trimmed, and nulls
''' become blanks or zero.
''' </summary>
Public Class RowLoadTests
    ''' <summary>
    ''' These are column names without the jy_ prefix, which Row adds; dropping jy_simya from them
    ''' makes the jyRecord constructor throw.
    ''' </summary>
    Const JyColumns = "auto jrauto saup weibgu chart yuhyung jinchal dd ymd dup mcauto yscode myung gu wecode " &
        "hcode mcode danga jumsu ilto haesu chongto htoyak yongbup extendcode gyobu kumak gumymd changeymd " &
        "gschk username giwang dpgubun dpcode sutakkiho send bcode jcode bubcode chamgo bs rilto milto lilto " &
        "dilto bilto ybchasu etc1 etc2 etc3 etc4 etc5 dc orderday orderchongto ordercount tewonyak ogu " &
        "owecode oilto ohaesu ochongto oyongbup osimya ogonghyu ostat ogschk oextendcode ochamgo ogiwang " &
        "odpgubun odpcode osend docdate dcdate pudate actdate docuser upuser dcuser puuser actuser incert " &
        "doccert upcert dccert pucert actcert etc6 etc7 etc8 etc9 etc10 etc11 etc12 etc13 etc14 etc15 " &
        "ordernumber durnumber etc16 etc17 etc18 etc19 etc20 daycnt changeorder notpulv onotpulv etc21 etc22 " &
        "etc23 etc24 etc25 etc26 etc27 etc28 etc29 etc30 jgubun basis secode chim hyul1 hyul2 hyul3 simya"
    ''' <summary>
    ''' The chasu_, srl_ and srcl_ column lists are given in full, and each test sets only the cells
    ''' it checks.
    ''' </summary>
    Const ChasuColumns = "ym sde gubun chasu chungno chamgo week saup weibgu han chunggu oldchasu ymd etc1 etc2 " &
        "etc3 inuser indate sndnumber snduser snddate acnumber acuser acdate api etc4 etc5"
    Const SrlColumns = "auto number saup weibgu chart yuhyung jongbl symd eymd gubun suname birthday sex " &
        "sjyuhyung kwamok dc inuser dcuser indate dcdate etc1 etc2 etc3 etc4 etc5 sndnumber snduser " &
        "snddate acnumber acuser acdate acapi"
    Const SrclColumns = "srlauto seq hmcode yscode ycode ysname symd eymd gu danga ilto haesu chongto kumak " &
        "bonkumak chungkumak allkumak bigupkumak bontotal hanbang dc inuser dcuser indate dcdate etc1 etc2 " &
        "etc3 etc4 etc5"

    <Fact>
    Public Sub JcRecordReadsPresentColumnsAndToleratesMissingOnes()
        ' Only saup and etc3 exist. The padded values come back trimmed, and the absent chart and
        ' dup columns read as "" and 0 instead of throwing.
        Dim jc As New clsCalculateStructure.jcRecord(Row("jc_", "", DBNull.Value, "saup", " A01 ", "etc3", " note3 "))
        Assert.Equal("A01", jc.Saup)
        Assert.Equal("note3", jc.ClaimNote3)
        Assert.Equal("", jc.Chart)
        Assert.Equal(0, jc.DupCount)
    End Sub

    <Fact>
    Public Sub JrRecordDecodesSignaturesAndCopiesMirroredFields()
        ' insign holds code page 949 bytes that come back as the same text. bigupyeo lands in
        ' Bigub, the text "42y" gives Age 42, and etc3 and etc27 fill MirroredExtraField3 and
        ' patientIndex.
        Dim jr As New clsCalculateStructure.jrRecord(Row("jr_", "", DBNull.Value,
            "saup", " 01 ", "insign", Text.Encoding.GetEncoding(949).GetBytes("홍길동"), "etc26", "NC",
            "bigupyeo", 1234.5, "age", "42y", "etc3", "e3", "etc27", "P7"))
        Assert.Equal("01", jr.Saup)
        Assert.Equal("홍길동", jr.inSign)
        Assert.Equal("NC", jr.NonConfront)
        Assert.Equal(1234.5, jr.Bigub)
        Assert.Equal(42, jr.Age)
        Assert.Equal("e3", jr.MirroredExtraField3)
        Assert.Equal("P7", jr.patientIndex)
    End Sub

    <Fact>
    Public Sub JrRecordLeavesNullSignatureNothing()
        ' The DBNull insign and docsign cells and the absent upsign column all leave their fields
        ' Nothing rather than empty strings.
        Dim jr As New clsCalculateStructure.jrRecord(Row("jr_", "insign docsign", DBNull.Value))
        Assert.Null(jr.inSign)
        Assert.Null(jr.docSign)
        Assert.Null(jr.upSign)
    End Sub

    <Fact>
    Public Sub JsRecordReadsPresentColumnsAndDefaultsMissingOnes()
        Dim js As New clsCalculateStructure.jsRecord(Row("js_", "", DBNull.Value, "saup", " 01 ", "etc7", "note 7"))
        Assert.Equal("01", js.Saup)
        Assert.Equal("note 7", js.ExtraField7)
        Assert.Equal("", js.Chart)
        Assert.Equal(0, js.DuplicateCount)
    End Sub

    <Fact>
    Public Sub JyRecordReadsEveryColumnAndTurnsNullsIntoBlanks()
        ' Every column exists and all but three hold DBNull, which becomes "" for text and 0 for
        ' numbers. The text "3" in dup converts to the number 3.
        Dim r = Row("jy_", JyColumns, DBNull.Value, "saup", " 01 ", "dup", "3", "etc28", "Y")
        Dim jy As New clsCalculateStructure.jyRecord(r)
        Assert.Equal("01", jy.Saup)
        Assert.Equal(3, jy.Dup)
        Assert.Equal("", jy.Chart)
        Assert.Equal(0.0, jy.Danga)
        Assert.Equal("Y", jy.ReIn)
    End Sub

    <Fact>
    Public Sub JyRecordThrowsOnMissingColumn()
        Dim r = Row("jy_", JyColumns, DBNull.Value)
        r.Table.Columns.Remove("jy_simya")
        Assert.Throws(Of ArgumentException)(Function() New clsCalculateStructure.jyRecord(r))
    End Sub

    <Fact>
    Public Sub DdRecordKeepsAmountsAsTrimmedText()
        ' Ilto keeps its trimmed text "1.5" rather than a number, and the DBNull chart and dup
        ' cells give "" and 0.
        Dim dd As New clsCalculateStructure.ddRecord(Row("dd_", "chart dup", DBNull.Value, "ilto", " 1.5 "))
        Assert.Equal("1.5", dd.Ilto)
        Assert.Equal("", dd.Chart)
        Assert.Equal(0, dd.Dup)
    End Sub

    <Fact>
    Public Sub ChasuRecordResetsThenReads()
        Dim ch As New clsCalculateStructure.chasuRecord
        ' AttachedFiles starts with three elements but has eleven after the read, so
        ' dataReadFromDr resets the record before filling it.
        ReDim ch.AttachedFiles(2)
        ch.dataReadFromDr(Row("chasu_", ChasuColumns, DBNull.Value, "ym", " 202612 ", "chungno", "3"))
        Assert.Equal("202612", ch.Ym)
        Assert.Equal(3, ch.chungNo)
        Assert.Equal("", ch.Api)
        Assert.Equal(11, ch.AttachedFiles.Length)
    End Sub

    <Fact>
    Public Sub ChasuRecordThrowsOnNullChungNo()
        Dim ch As New clsCalculateStructure.chasuRecord
        ' With every cell DBNull the read throws InvalidCastException, so at least one field has
        ' no null default.
        Assert.Throws(Of InvalidCastException)(Sub() ch.dataReadFromDr(Row("chasu_", ChasuColumns, DBNull.Value)))
    End Sub

    <Fact>
    Public Sub SjReqRecordsReadTheirRows()
        Dim srl As New clsCalculateStructure.sjReqListRecord
        srl.Initialze()
        ' auto is the Integer 5 but reads back as the Double 5.0, acapi maps to Api, and
        ' CodeRecords ends with one element.
        srl.dataReadFromDr(Row("srl_", SrlColumns, DBNull.Value, "auto", 5, "chart", " C9 ", "acapi", "API1"))
        Assert.Equal(5.0, srl.Auto)
        Assert.Equal("C9", srl.Chart)
        Assert.Equal("API1", srl.Api)
        Assert.Equal(1, srl.CodeRecords.Length)

        Dim srcl = srl.CodeRecords(0)
        srcl.Initialze()
        ' The fill is 0 rather than DBNull, so every cell not set here holds 0. seq, ysname and
        ' kumak read as 2, the trimmed "Code" and 990.5.
        srcl.dataReadFromDr(Row("srcl_", SrclColumns, 0, "seq", 2, "ysname", " Code ", "kumak", 990.5))
        Assert.Equal(2, srcl.Seq)
        Assert.Equal("Code", srcl.ysName)
        Assert.Equal(990.5, srcl.Kumak)
    End Sub
End Class
