' Holds two record structures for the calculation class: jsRecord copies one DataRow of js_
' columns into named fields, and jyRecord carries a large set of per-order fields plus a few
' read-only flags that decide where an order may be routed. jsRecord's constructor reads each
' column by name through a local lookup, so a row from a table that lacks some js_ columns still
' builds a record, with empty strings for the absent text columns. jyRecord relies on Initialize
' to put its strings, flags, arrays and nested record into their working state. Call Initialize
' before the routing properties or any "0" flag comparisons are used. Both are structures, so each
' assignment or collection read yields a separate copy; array and object members inside that copy
' still point at the same instances.
Partial Public Class clsCalculateStructure

    Partial Public Structure jsRecord
        '수납 미
        ''' <summary>
        ''' dRc must not be Nothing, because the first column lookup reads dRc.Table. A field added
        ''' later that is not read from the row keeps its default.
        ''' </summary>
        Public Sub New(dRc As DataRow)
            ' The lookup returns Nothing instead of throwing when the table has no such column,
            ' which lets this constructor accept rows from queries that select only some js_
            ' columns. The row's column collection is searched by name on every call, once per
            ' field below.
            Dim getData As Func(Of String, Object) = Function(colNm)
                                                         If Not dRc.Table.Columns.Contains(colNm) Then Return Nothing
                                                         Return dRc(colNm)
                                                     End Function

            ' jrAuto is stored without the & "" and Trim pattern, so the raw column value goes
            ' straight into the field and is converted to that field's type on assignment. An
            ' absent column yields Nothing, which becomes the type's default value, such as 0 for
            ' a numeric field.
            jrAuto = getData("js_jrauto")
            ' Appending "" turns Nothing from an absent column into an empty string before Trim,
            ' so each text field below ends up a string with outer spaces removed. For example, a
            ' stored " 01 " becomes "01", and a row without js_saup gives "".
            Saup = Trim(getData("js_saup") & "")
            ' Field names do not mirror column names: ExternalGroup is filled from js_weibgu and
            ' ClaimType from js_yuhyung. If a column is renamed, the string literal here must
            ' change, not the field.
            ExternalGroup = Trim(getData("js_weibgu") & "")
            Chart = Trim(getData("js_chart") & "")
            ClaimType = Trim(getData("js_yuhyung") & "")
            Jinchal = Trim(getData("js_jinchal") & "")
            ' DayCode and ServiceDate are kept as trimmed text with no date parsing, so a blank or
            ' malformed value passes through unchanged and any validation falls to the caller.
            DayCode = Trim(getData("js_dd") & "")
            ServiceDate = Trim(getData("js_ymd") & "")
            ' Like jrAuto, DuplicateCount takes the raw value untrimmed, so it is one of the two
            ' fields here whose value depends on conversion to the declared field type rather than
            ' on string concatenation.
            DuplicateCount = getData("js_dup")
            skCode = Trim(getData("js_skcode") & "")
            Kwamok = Trim(getData("js_kwamok") & "")
            Symd = Trim(getData("js_symd") & "")
            Sanghae = Trim(getData("js_sanghae") & "")
            SpecialCode = Trim(getData("js_specialcode") & "")
            Result = Trim(getData("js_result") & "")
            Username = Trim(getData("js_username") & "")
            Part = Trim(getData("js_part") & "")
            ' ExtraField1 through ExtraField10 map one to one onto js_etc1 through js_etc10 but
            ' are read out of numeric order. This is harmless because each lookup is independent
            ' of the others.
            ExtraField1 = Trim(getData("js_etc1") & "")
            ExtraField2 = Trim(getData("js_etc2") & "")
            ExtraField3 = Trim(getData("js_etc3") & "")
            docKind = Trim(getData("js_dockind") & "")
            docMeonheo = Trim(getData("js_docmeonheo") & "")
            ExtraField4 = Trim(getData("js_etc4") & "")
            ExtraField5 = Trim(getData("js_etc5") & "")
            ' inDate, like the other dates here, is stored exactly as the trimmed column text.
            inDate = Trim(getData("js_indate") & "")
            ExtraField6 = Trim(getData("js_etc6") & "")
            ExtraField7 = Trim(getData("js_etc7") & "")
            ExtraField8 = Trim(getData("js_etc8") & "")
            ExtraField9 = Trim(getData("js_etc9") & "")
            ExtraField10 = Trim(getData("js_etc10") & "")

        End Sub
    End Structure


    Partial Public Structure jyRecord
        ''' <summary>
        ''' oAuto and oJinchal are reset by Initialize to 0 and an empty string, next to the Auto
        ''' and Jinchal values it also clears.
        ''' </summary>
        Public oAuto As Double
        Public oJinchal As String

        Public pYsCode As String
        Public baseDanga As Double
        Public Yakgu As String
        Public Sutakgu As String
        Public Yoyangno As String
        Public Gasan As String
        Public Yewe As String
        Public dCode As String
        Public Amp As String
        Public yCode As String
        ''' <summary>
        ''' Tejang is a Double, and Initialize writes the Double literal 0# into it rather than an
        ''' integer 0.
        ''' </summary>
        Public Tejang As Double
        Public ghChk As String
        Public smChk As String
        Public naiChk As String
        Public xrayChk As String
        Public maChk As String
        Public ycodeChk As String
        Public noinChk As String
        Public weChk As String
        ''' <summary>
        ''' AddPct and MinusPct are Integer, so a fractional percentage assigned from a Double is
        ''' rounded by VB's conversion to the nearest even integer; for example 2.5 becomes 2 and
        ''' 3.5 becomes 4.
        ''' </summary>
        Public AddPct As Integer
        Public MinusPct As Integer
        Public Dur As String
        Public Age As String
        Public AgeDanwi As String
        Public Sungbun As String
        Public NotLDRG As String
        Public Bigup As String
        Public Bohoon As String
        Public NotJumsu As String
        Public spCode As String
        Public spMyung As String
        Public BaseIlto As Double
        Public mcCode As String
        Public OldJy As Integer
        Public OldJyAuto As Integer
        ''' <summary>
        ''' Jy1 through Jy10, together with Jy11 through Jy40 below, form forty string slots that
        ''' Initialize resets one by one to "". A slot added later that is not listed in Initialize
        ''' stays Nothing after a reset.
        ''' </summary>
        Public Jy1 As String
        Public Jy2 As String
        Public Jy3 As String
        Public Jy4 As String
        Public Jy5 As String
        Public Jy6 As String
        Public Jy7 As String
        Public Jy8 As String
        Public Jy9 As String
        Public Jy10 As String
        Public Gonghyu As String
        Public Stat As String
        ''' <summary>
        ''' The p-prefixed fields from pGu to pSend parallel the names Gu through Send and are
        ''' cleared as one block in Initialize. pIlto holds a Double, while pHaesu and pChongto hold
        ''' whole numbers only.
        ''' </summary>
        Public pGu As String
        Public pWecode As String
        Public pIlto As Double
        Public pHaesu As Integer
        Public pChongto As Integer
        Public pYongbup As String
        Public pSimya As String
        Public pGonghyu As String
        Public pStat As String
        Public pGsChk As String
        Public pExtendcode As String
        Public pChamgo As String
        Public pGiwang As String
        Public pdpGubun As String
        Public pdpCode As String
        Public pSend As String
        Public Changed As String
        Public inSign As String
        Public docSign As String
        Public upSign As String
        Public dcSign As String
        ''' <summary>
        ''' puSign and actSign are Integer while inSign, docSign, upSign and dcSign are strings, so
        ''' Initialize clears the first two with 0 and the rest with "". Code that compares them
        ''' must use the matching type.
        ''' </summary>
        Public puSign As Integer
        Public actSign As Integer
        Public Jy11 As String
        Public Jy12 As String
        Public Jy13 As String
        Public Jy14 As String
        Public Jy15 As String
        Public Jy16 As String
        Public Jy17 As String
        Public Jy18 As String
        Public Jy19 As String
        Public Jy20 As String
        Public Jy21 As String
        Public Jy22 As String
        Public Jy23 As String
        Public Jy24 As String
        Public Jy25 As String
        Public Jy26 As String
        Public Jy27 As String
        Public Jy28 As String
        Public Jy29 As String
        Public Jy30 As String
        Public Jy31 As String
        Public Jy32 As String
        Public Jy33 As String
        Public Jy34 As String
        Public Jy35 As String
        Public Jy36 As String
        Public Jy37 As String
        Public Jy38 As String
        Public Jy39 As String
        Public Jy40 As String
        Public durType As String
        Public durReason As String
        Public inJinchal As String
        Public docKind As String
        Public docMeonheo As String
        Public dcReason As String
        Public hyMediCheck As String
        Public erUse As String
        Public accoutCheck As String
        Public jyEtc1 As String
        Public jyEtc2 As String
        Public jyEtc3 As String
        Public jyEtc4 As String
        Public jyEtc5 As String
        Public jyEtc6 As String
        Public jyEtc7 As String
        Public jyEtc8 As String
        Public jyEtc9 As String
        Public jyEtc10 As String


        ''' <summary>
        ''' maxIlto and ChildIlto1 through ChildIlto4 are Doubles that Initialize resets to 0, so an
        ''' unset value reads as zero rather than as missing.
        ''' </summary>
        Public maxIlto As Double
        Public ChildIlto1 As Double
        Public ChildIlto2 As Double
        Public ChildIlto3 As Double
        Public ChildIlto4 As Double
        ''' <summary>
        ''' The p- and o-prefixed Basis, SeCode, Chim and Hyul1 to Hyul3 fields repeat the Basis,
        ''' seCode, Chim and Hyul1 to Hyul3 names as separate copies. Writing one set never updates
        ''' another.
        ''' </summary>
        Public pBasis As String
        Public pSeCode As String
        Public pChim As String
        Public pHyul1 As String
        Public pHyul2 As String
        Public pHyul3 As String
        Public oBasis As String
        Public oSeCode As String
        Public oChim As String
        Public oHyul1 As String
        Public oHyul2 As String
        Public oHyul3 As String
        Public jyEtc11 As String
        Public jyEtc12 As String
        Public jyEtc13 As String
        Public jyEtc14 As String
        Public jyEtc15 As String
        Public jyEtc16 As String
        Public jyEtc17 As String
        Public jyEtc18 As String
        Public jyEtc19 As String
        Public jyEtc20 As String
        Public ohCode As String
        Public omCode As String
        Public ehCode As String
        Public emCode As String
        Public dhCode As String
        Public dmCode As String
        Public phCode As String
        Public pmCode As String
        ''' <summary>
        ''' notWDrg and drgPCA hold flag text, and Initialize sets them to "0" instead of "".
        ''' </summary>
        Public notWDrg As String
        Public drgPCA As String

        Public Jkymd As String
        Public ysGu As String
        '20130222 산정특례 변수 추가
        Public Sanjung() As String
        '20130506 금액 변수 추가
        Public Kumak1 As Double
        ''' <summary>
        ''' Kumak2 through Kumak10, like Kumak1, are Doubles that Initialize resets to 0.
        ''' </summary>
        Public Kumak2 As Double
        Public Kumak3 As Double
        Public Kumak4 As Double
        Public Kumak5 As Double
        Public Kumak6 As Double
        Public Kumak7 As Double
        Public Kumak8 As Double
        Public Kumak9 As Double
        Public Kumak10 As Double
        '20130911 본인부담금 변수 추가
        Public bonIndex As String
        Public gasanKumak As Double
        Public bonKumak As Double
        Public chungKumak As Double
        ''' <summary>
        ''' tKumak1 through tKumak10 are a second numbered set of Double amounts, separate from
        ''' Kumak1 to Kumak10, and are likewise reset to 0.
        ''' </summary>
        Public tKumak1 As Double
        Public tKumak2 As Double
        Public tKumak3 As Double
        Public tKumak4 As Double
        Public tKumak5 As Double
        Public tKumak6 As Double
        Public tKumak7 As Double
        Public tKumak8 As Double
        Public tKumak9 As Double
        Public tKumak10 As Double
        ''' <summary>
        ''' drgKumak and drgDanga are numeric, but drgGasan and drgAddSuga are strings that
        ''' Initialize sets to "0", so they must be compared as text.
        ''' </summary>
        Public drgKumak As Double
        Public drgGasan As String
        Public drgDanga As Double
        Public drgGubun As String
        Public drgAddSuga As String
        Public drgAddCode As String
        Public drgAddCodeName As String
        Public Junyong As String
        Public Key As String
        Public Symd As String
        Public Eymd As String
        ''' <summary>
        ''' kbGyobu, kbGigan and kbChongto are Integer counts reset to 0.
        ''' </summary>
        Public kbGyobu As Integer
        Public kbGigan As Integer
        Public kbChongto As Integer
        Public dementiaMedi As String
        Public hyangMedi As String
        Public dLiquid As Boolean
        Public Hanbang As String
        Public jumDanga As Double
        Public satChk As String
        Public Neuro As String
        Public NotReChongto As String
        Public bedGubun As String
        Public JyInserted As Boolean    '신규 삽입되었다가 취소한 처방체크
        Public ChChanged As Boolean    '단가나 비급여가 바뀐체크

        Public pNotPulv As String

        Public Kind As String

        ''' <summary>
        ''' _User10 is reached only through User10, which adds no checks in either direction.
        ''' </summary>
        Private _User10 As String

        '처방 OCS Update 체크
        Public exCheck As String

        '처방 자동산정 체크
        Public autoSuga As Boolean

        Public bedIndex As String
        Public bedReason As String
        Public bedReasonText As String
        Public bedYmd As String
        Public bedDay As String

        Public drgBaseIbwonKumak As Double
        Public drgAddIbwonKumak As Double

        Public drgPer As Double      '중증질환자 비율
        Public hyulCheck As String   '혈액구분
        Public tejangExist As Boolean    '잘못 정리된 처방체크

        Public OrderListStr As String
        Public ActingTime As String

        Public Property User10() As String
            Get
                Return _User10
            End Get
            Set(ByVal value As String)
                _User10 = value
            End Set
        End Property
        ''' <summary>
        ''' ReIn has no storage of its own; it reads and writes Etc28. Setting ReIn changes Etc28
        ''' and the reverse, and both read "" after Initialize.
        ''' </summary>
        Public Property ReIn As String
            Get
                Return Etc28
            End Get

            Set(value As String)
                Etc28 = value
            End Set
        End Property
        Public pActingTime As String

        ''' <summary>
        ''' The comparison is an exact string match, so a bCode of "1" or Nothing gives False; only
        ''' "01" gives True.
        ''' </summary>
        Public ReadOnly Property IsYakgukBuCode As Boolean
            Get
                Return bCode = "01"
            End Get
        End Property

        Public ReadOnly Property IsJusaBuCode As Boolean
            Get
                Return bCode = "02"
            End Get
        End Property

        ''' <summary>
        ''' Routing to Yakguk needs both the "01" code and a non-empty Wecode. For example, bCode
        ''' "01" with Wecode "" gives False. VB string equality treats Nothing like "", so a Nothing
        ''' Wecode also gives False.
        ''' </summary>
        Public ReadOnly Property CanSendToYakguk As Boolean
            Get
                Return IsYakgukBuCode AndAlso Wecode <> ""
            End Get
        End Property

        ''' <summary>
        ''' With bCode "02", hCode "03" gives True whatever Wecode holds. hCode "04" gives True only
        ''' when Wecode is not empty; with an empty Wecode it gives False.
        ''' </summary>
        Public ReadOnly Property CanSendToJusasil As Boolean
            Get
                Return IsJusaBuCode AndAlso (hCode <> "04" OrElse Wecode <> "")
            End Get
        End Property

        ''' <summary>
        ''' Only the exact values "R" and "Y" in Send allow routing to Jiwon; any other value,
        ''' including "" after Initialize, gives False.
        ''' </summary>
        Public ReadOnly Property CanSendToJiwon As Boolean
            Get
                Return (Send = "R") OrElse (Send = "Y")
            End Get
        End Property

        ''' <summary>
        ''' Initialize leaves ListolR as Nothing, so a caller must assign a new list before adding
        ''' items. Copies of this record share the same list instance.
        ''' </summary>
        Public ListolR As List(Of OrderlistRecord)
        Public obj As Object
        ''' <summary>
        ''' cdR receives a newly constructed value in Initialize, so it is not Nothing after a
        ''' reset.
        ''' </summary>
        Public cdR As hCheopDataRecord
        Public JunyongMyung As String
        Public pJunyongMyung As String
        Public infectSupervision As String

        Public safeSupervision As String
        ''' <summary>
        ''' cgR is an array; Initialize replaces it with a one-element array, so index 0 exists
        ''' afterward.
        ''' </summary>
        Public cgR() As chamgoRecord
        Public isTrust As Boolean     '신탁 여부
        Public notPayAdd As String ' 그냥 추가
        Public notAmount As String    ' 충족된 수혈제외
        Public mediSymd As String
        Public pojang As String
        Public npNot As String
        Public hemoNot As String
        Public overNot As String
        ''' <summary>
        ''' overChongto is the Integer counterpart to the overNot flag, and both are reset by
        ''' Initialize: 0 and "0".
        ''' </summary>
        Public overChongto As Integer
        Public Gongsang As String

        Public gubun As String
        Public Kwamok As String
        Public isInspect As Boolean

        Public drgIndex As String
        Public drgNotItem As String

        Public pgName As String
        Public notActing As String
        Public isCorona As Boolean

        Public bonPercent As Double     ' 금액 재계산시에만 사용
        Public originIlto As Double     ' 금액 재계산시에만 사용
        Public restIlto As Double       ' 금액 재계산시에만 사용
        Public inputNs As Boolean

        Public 외래산정특례협진구분 As String

        ''' <summary>
        ''' covMedType and onlyMedicalJumsu are flag strings that start as "0" after Initialize.
        ''' </summary>
        Public covMedType As String

        Public onlyMedicalJumsu As String
        Public bsCode As String
        Public lDRG As String

        Public hCodeName As String
        Public mCodeName As String
        ''' <summary>
        ''' This sets defaults that differ from a bare New jyRecord. Several flags become "0" rather
        ''' than Nothing, drgPer becomes 1, and Sanjung, cgR and cdR are given fresh values. A
        ''' record made with New and not initialized will therefore fail comparisons against "0".
        ''' </summary>
        Public Sub Initialize()
            ' Initialize is a Sub on a structure, so it resets the instance it is called on.
            ' Called on a value read from a List(Of jyRecord) indexer or a ReadOnly field, it
            ' resets a temporary copy and leaves the stored record unchanged.
            Auto = 0
            oAuto = 0
            jrAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            oJinchal = ""
            pYsCode = ""
            Dd = ""
            Ymd = ""
            Dup = 0
            mcAuto = 0
            ysCode = ""
            Myung = ""
            Gu = ""
            Wecode = ""
            baseDanga = 0
            Danga = 0
            Jumsu = 0
            Ilto = 0
            Haesu = 0
            Chongto = 0
            Htoyak = 0
            Yongbup = ""
            Simya = ""
            Changeymd = ""
            Extendcode = ""
            Gyobu = 0
            Kumak = 0
            hCode = ""
            mCode = ""
            Yakgu = ""
            Sutakgu = ""
            Yoyangno = ""
            Gumsaymd = ""
            Gasan = ""
            Yewe = ""
            dCode = ""
            Amp = ""
            yCode = ""
            Tejang = 0#

            ghChk = ""
            smChk = ""
            naiChk = ""
            xrayChk = ""
            maChk = ""
            ycodeChk = ""
            noinChk = ""
            gsChk = ""
            weChk = ""

            AddPct = 0
            MinusPct = 0
            Send = ""
            bCode = ""
            jCode = ""
            buBCode = ""
            Dur = ""
            Age = ""
            AgeDanwi = ""
            Sungbun = ""
            NotLDRG = ""
            Bigup = ""
            Bohoon = ""
            NotJumsu = ""
            spCode = ""
            spMyung = ""
            Giwang = ""
            dpGubun = ""
            dpCode = ""

            SutakKiho = ""
            Chamgo = ""
            BaseIlto = 0
            Bs = ""
            rIlto = 0
            mIlto = 0
            lIlto = 0
            dIlto = 0
            bIlto = 0
            ybChasu = ""
            mcCode = ""
            OldJy = 0
            OldJyAuto = 0
            Jy1 = ""
            Jy2 = ""
            Jy3 = ""
            Jy4 = ""
            Jy5 = ""
            Jy6 = ""
            Jy7 = ""
            Jy8 = ""
            Jy9 = ""
            Jy10 = ""
            Username = ""
            Gonghyu = ""
            Stat = ""

            '현재는 입원당시 의사 지시리스트에 No 넣음
            pGu = ""
            ' pWecode is cleared along with the rest of the p-prefixed block.
            pWecode = ""
            pIlto = 0
            pHaesu = 0
            pChongto = 0
            pYongbup = ""
            pSimya = ""
            pGonghyu = ""
            pStat = ""
            pGsChk = ""
            pExtendcode = ""
            pChamgo = ""
            pGiwang = ""
            pdpGubun = ""
            pdpCode = ""
            pSend = ""

            '입원 오더의 변경 이전
            oGu = ""
            oWecode = ""
            oIlto = 0
            oHaesu = 0
            oChongto = 0
            oYongbup = ""
            oSimya = ""
            oGonghyu = ""
            oStat = ""
            oGsChk = ""
            oExtendcode = ""
            oChamgo = ""
            oGiwang = ""
            odpGubun = ""
            odpCode = ""
            oSend = ""
            ' Changed is reset to "" here, while the related ChChanged and JyInserted Booleans are
            ' set to False further down.
            Changed = ""
            DC = ""
            OrderDay = ""
            OrderChongto = 0
            TewonYak = ""
            docDate = ""
            dcDate = ""
            puDate = ""
            actDate = ""
            docUser = ""
            upUser = ""
            dcUser = ""
            puUser = ""
            actUser = ""
            inSign = ""
            docSign = ""
            upSign = ""
            dcSign = ""
            ' These two sign fields are Integer, hence 0 here, while the four sign fields above
            ' are strings cleared with "".
            puSign = 0
            actSign = 0
            inCert = ""
            docCert = ""
            upCert = ""
            dcCert = ""
            puCert = ""
            actCert = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
            Etc16 = ""
            Etc17 = ""
            Etc18 = ""
            Etc19 = ""
            Etc20 = ""
            Etc21 = ""
            Etc22 = ""
            Etc23 = ""
            Etc24 = ""
            Etc25 = ""
            Etc26 = ""
            Etc27 = ""
            Etc28 = ""
            Etc29 = ""
            Etc30 = ""
            dayCnt = 0
            Jy11 = ""
            Jy12 = ""
            Jy13 = ""
            Jy14 = ""
            Jy15 = ""
            Jy16 = ""
            Jy17 = ""
            Jy18 = ""
            Jy19 = ""
            Jy20 = ""
            Jy21 = ""
            Jy22 = ""
            Jy23 = ""
            Jy24 = ""
            Jy25 = ""
            Jy26 = ""
            Jy27 = ""
            Jy28 = ""
            Jy29 = ""
            Jy30 = ""
            Jy31 = ""
            Jy32 = ""
            Jy33 = ""
            Jy34 = ""
            Jy35 = ""
            Jy36 = ""
            Jy37 = ""
            Jy38 = ""
            Jy39 = ""
            Jy40 = ""
            durType = ""
            durReason = ""
            inJinchal = ""
            docKind = ""
            docMeonheo = ""
            dcReason = ""
            hyMediCheck = ""
            erUse = ""
            accoutCheck = ""

            orderNumber = ""
            durNumber = ""
            jyEtc1 = ""
            jyEtc2 = ""
            jyEtc3 = ""
            jyEtc4 = ""
            jyEtc5 = ""
            jyEtc6 = ""
            jyEtc7 = ""
            jyEtc8 = ""
            jyEtc9 = ""
            jyEtc10 = ""

            Basis = ""
            seCode = ""
            Chim = ""
            Hyul1 = ""
            Hyul2 = ""
            Hyul3 = ""
            Dual = ""
            maxIlto = 0
            ChildIlto1 = 0
            ChildIlto2 = 0
            ChildIlto3 = 0
            ChildIlto4 = 0
            pBasis = ""
            pSeCode = ""
            pChim = ""
            pHyul1 = ""
            pHyul2 = ""
            pHyul3 = ""
            oBasis = ""
            oSeCode = ""
            oChim = ""
            oHyul1 = ""
            oHyul2 = ""
            oHyul3 = ""
            jyEtc11 = ""
            jyEtc12 = ""
            jyEtc13 = ""
            jyEtc14 = ""
            jyEtc15 = ""
            jyEtc16 = ""
            jyEtc17 = ""
            jyEtc18 = ""
            jyEtc19 = ""
            jyEtc20 = ""
            ysGu = ""
            ohCode = ""
            omCode = ""
            ehCode = ""
            emCode = ""
            dhCode = ""
            dmCode = ""
            phCode = ""
            pmCode = ""
            notWDrg = "0"
            drgPCA = "0"
            Jkymd = ""
            ' Sanjung is cleared before ReDim Preserve, so Preserve has nothing to keep. The
            ' result is always a new ten-element array, indices 0 to 9, all Nothing. Because
            ' arrays are references, this also detaches the record from any earlier copy that held
            ' the old array.
            Sanjung = Nothing
            ReDim Preserve Sanjung(9)
            Kumak1 = 0
            Kumak2 = 0
            Kumak3 = 0
            Kumak4 = 0
            Kumak5 = 0
            Kumak6 = 0
            Kumak7 = 0
            Kumak8 = 0
            Kumak9 = 0
            Kumak10 = 0

            bonIndex = "0"
            gasanKumak = 0
            bonKumak = 0
            chungKumak = 0
            tKumak1 = 0
            tKumak2 = 0
            tKumak3 = 0
            tKumak4 = 0
            tKumak5 = 0
            tKumak6 = 0
            tKumak7 = 0
            tKumak8 = 0
            tKumak9 = 0
            tKumak10 = 0
            drgKumak = 0
            drgGasan = "0"
            drgDanga = 0
            drgGubun = ""
            drgAddSuga = "0"
            drgAddCode = ""
            drgAddCodeName = ""
            Junyong = ""
            Key = ""
            Symd = ""
            Eymd = ""
            kbGyobu = 0
            kbGigan = 0
            kbChongto = 0
            dementiaMedi = "0"
            hyangMedi = "0"
            dLiquid = False
            Hanbang = ""
            jumDanga = 0
            satChk = "0"
            Neuro = "0"
            NotReChongto = ""
            bedGubun = ""
            ' ChangeOrder starts as the string "0", not "".
            ChangeOrder = "0"
            JyInserted = False
            ChChanged = False
            NotPulv = "0"
            oNotPulv = "0"
            pNotPulv = "0"
            Kind = ""
            _User10 = ""
            exCheck = "0"
            autoSuga = False
            bedIndex = "0"
            bedReason = ""
            bedReasonText = ""
            bedYmd = ""
            bedDay = "0"
            drgBaseIbwonKumak = 0
            drgAddIbwonKumak = 0
            drgPer = 1
            hyulCheck = "0"
            tejangExist = False
            ' OrderListStr, ActingTime, pActingTime and the two Junyong names are left Nothing
            ' rather than "". VB's = "" comparison still treats them as empty, but calling a
            ' string member such as Length on them throws NullReferenceException.
            OrderListStr = Nothing
            ActingTime = Nothing
            pActingTime = Nothing
            ListolR = Nothing
            obj = Nothing
            ' A fresh hCheopDataRecord value is assigned on each Initialize, so the record does
            ' not keep the cdR that an earlier copy was using.
            cdR = New hCheopDataRecord
            JunyongMyung = Nothing
            pJunyongMyung = Nothing
            infectSupervision = "0"
            safeSupervision = "0"
            ' As with Sanjung, clearing cgR first makes ReDim Preserve build a new array of
            ' exactly one slot at index 0, holding the element type's default value.
            cgR = Nothing
            ReDim Preserve cgR(0)
            isTrust = False
            notPayAdd = "0"
            JGubun = ""
            notAmount = "0"
            mediSymd = ""
            pojang = ""
            npNot = "0"
            hemoNot = "0"
            overNot = "0"
            overChongto = 0
            Gongsang = "0"
            gubun = ""
            Kwamok = ""
            isInspect = False
            drgIndex = "0"
            drgNotItem = "0"
            pgName = ""
            notActing = "0"
            OrderCount = 0
            isCorona = False
            bonPercent = 0
            originIlto = 0
            restIlto = 0
            inputNs = False
            ' Because ReIn is backed by Etc28, this assignment also makes ReIn return "".
            Etc28 = ""
            외래산정특례협진구분 = ""
            covMedType = "0"
            onlyMedicalJumsu = "0"
            bsCode = ""
            lDRG = ""
            hCodeName = ""
            mCodeName = ""
        End Sub

    End Structure

End Class
