' Groups the settlement-stage value records of clsCalculateStructure: running totals, patient and
' calculation-list headers, a holder for three DataSets, per-account and per-date calculation
' bundles, detail and receipt bundles, period entries and a claim generation row. The bundle
' records nest the smaller ones, so their Initialize methods cascade into each nested record's own
' Initialize. Array and DataSet fields of a structure start as Nothing until Initialize or a
' create method runs, so a bundle needs Initialize before any indexed access. Copying a bundle
' copies its scalar fields, but the arrays and DataSets it points to stay shared between the
' copies.
Partial Public Class clsCalculateStructure
    Partial Public Structure totalRecord '총괄 1행
        ''' <summary>
        ''' Puts the totals back to a blank state so one instance can be reused for the next
        ''' calculation. Amounts go to 0, code strings go to their listed defaults and Boolean flags
        ''' go to False. A field added to this partial structure keeps its previous value across
        ''' Initialize unless a line for it is added here.
        ''' </summary>
        Public Sub Initialize()
            sChong = 0
            chongKumak = 0
            chungKumak = 0
            bonKumak = 0
            bigupKumak = 0
            jangKumak = 0
            jiwonKumak = 0

            ' The prefixed chong/chung/bon totals are cleared here together with the base amounts
            ' above, so no partial sum from a previous patient leaks into the next one.
            aChongKumak = 0
            bChongKumak = 0
            bhChongKumak = 0
            allChongKumak = 0
            bChungKumak = 0
            uChongKumak = 0
            jhBonKumak = 0
            ghKumak = 0
            dmdKumak = 0
            pregKumak = 0
            pregBigup = 0
            daebulKumak = 0
            sangKumak = 0
            sBonKumak = 0
            bBonKumak = 0

            boBonKumak = 0

            Kumak1 = 0 '----------------------110조 식대 본인부담금
            Kumak2 = 0
            Kumak3 = 0
            Kumak4 = 0
            Kumak5 = 0
            Kumak6 = 0
            Kumak7 = 0
            Kumak8 = 0

            ' Meal amounts are reset apart from the Kumak1 to Kumak8 block above, so clearing one
            ' group never clears the other.
            Sikdae = 0
            boSikdae = 0
            gasanSikdae = 0

            ' CT and MRI each keep two part amounts plus a combined amount; all three are zeroed
            ' so a later sum does not start from stale parts.
            CT1 = 0
            CT2 = 0
            CTkumak = 0
            MRI1 = 0
            MRI2 = 0
            MRIKumak = 0

            AKumak1 = 0
            AKumak2 = 0
            BKumak1 = 0
            BKumak2 = 0
            drugMargin = 0 '----------------------차액
            uKumak1 = 0 '----------------------임의비급여
            uKumak2 = 0 '----------------------임의비급여

            satJinchal = 0
            ibwonKumak1 = 0
            ibwonKumak2 = 0

            ibChongKumak = 0
            ibChungKumak = 0
            ibBonKumak = 0

            jaeryoKumak = 0
            pChongKumak = 0
            pBonKumak = 0
            pChungKumak = 0
            pBChungKumak = 0

            ' Each fixed-rate group (p50, p80, p30, p90) has two part amounts, a total, a patient
            ' share and a claim share. Its gasan and corona counterparts are cleared further down,
            ' so adding a new rate group means adding a line in each of those places.
            p50Kumak1 = 0
            p50Kumak2 = 0
            p50ChongKumak = 0
            p50BonKumak = 0
            p50ChungKumak = 0

            p80Kumak1 = 0
            p80Kumak2 = 0
            p80ChongKumak = 0
            p80BonKumak = 0
            p80ChungKumak = 0

            p30Kumak1 = 0
            p30Kumak2 = 0
            p30ChongKumak = 0
            p30BonKumak = 0
            p30ChungKumak = 0

            p90Kumak1 = 0
            p90Kumak2 = 0
            p90ChongKumak = 0
            p90BonKumak = 0
            p90ChungKumak = 0

            ' pGasanPer and the per-group gasan amounts below are reset separately from the
            ' general gasanYul and gasanKumak fields later in this method.
            pGasanPer = 0
            pGasanKumak = 0

            p50GasanKumak = 0
            p80GasanKumak = 0
            p30GasanKumak = 0
            p90GasanKumak = 0

            jaeryoBon = 0
            jaeryoChung = 0
            jinBon = 0
            jinChung = 0

            yakKumak = 0
            toyakBon = 0
            toyakChung = 0
            dietBon = 0
            dietChung = 0
            dietPercent = 0
            dietGPercent = 0

            ' bonGubun and pregYn start as the code "0" rather than an empty string, so a fresh
            ' record already carries that code value; a check for an empty string will not match a
            ' just-initialized record.
            bonGubun = "0"
            dmdRest = 0
            admbonKumak = 0
            admdmdKumak = 0
            admSpecialCode = ""
            pregYn = "0"
            pregRest = 0
            pregDayKumak = 0
            bonPercent = 0
            ctPercent = 0
            gasanYul = 0
            ' bonIndex, vCode, Duty, Gonghyu, Night and yType are reset to empty strings, unlike
            ' bonGubun just above, so these have no default code after Initialize.
            bonIndex = ""
            addBigup = 0
            vCode = ""
            Duty = ""
            Gonghyu = ""
            Night = ""
            yType = ""
            jinHaesu = 0
            jinKumak = 0
            disJinHaesu = 0
            disJinKumak = 0
            yeweYakKumak = 0
            npInjKumak = 0
            npInjBon = 0
            npInjChung = 0
            hyChongKumak = 0
            hyBonKumak = 0

            trafficKumak = 0 '230515 이동지원비
            trafficBon = 0 '230515 이동지원비
            trafficChung = 0 '230515 이동지원비
            drgCode = ""
            drKumak = 0
            ' The drg flags get explicit defaults: drgGonghyu becomes "N" and drgNight becomes
            ' "0", not empty. Code reading them after Initialize sees those values.
            drgGonghyu = "N"
            drgNight = "0"
            drgJaeryoAdd = False
            drgIlsu = 0
            drgSebu = ""
            drgName = ""
            drgGasan1 = ""
            drgGasan2 = ""
            drgGasan3 = ""
            drgKumak2 = 0
            drgPlusKumak = 0
            drgChongKumak = 0
            drgBonKumak = 0
            drgChungKumak = 0

            ' The DRG exception amounts and the rounded drKumak are cleared alongside the DRG
            ' totals above, so an exception carried over from a previous case cannot be added
            ' twice.
            drgExceptionIndex = ""
            drgExChongKumak = 0
            drgExBonKumak = 0
            drKumakRound = 0
            exceptionKumak = 0
            exceptionCTKumak1 = 0
            exceptionCTKumak2 = 0
            isolationRoomKumak = 0 ''221111
            jhKumak1 = 0
            jhKumak2 = 0
            allKumak1 = 0
            allKumak2 = 0
            hchongKumak = 0
            hKumak1 = 0
            hKumak2 = 0
            hKumak3 = 0
            ackGubun = ""
            ' dgrJaeryoAdd is a separate field from drgJaeryoAdd, set earlier, so each needs its
            ' own reset to False.
            dgrJaeryoAdd = False
            psyKumak1 = 0
            psyKumak2 = 0
            psyChongKumak = 0
            psyBonKumak = 0
            psyChungKumak = 0
            psyPercent = 0 ''20-2-429
            opChongKumak = 0
            opBonKumak = 0
            opChungKumak = 0
            msChongKumak = 0
            msChongKumakEx = 0
            msBonKumak = 0
            msChungKumak = 0
            laChongKumak = 0
            gasanKumak = 0
            ib1Kumak = 0
            ib2Kumak = 0
            exJinchalKumak = 0
            exLabKumak = 0
            chunaChongKumak = 0
            chunaBonKumak = 0
            chunaChungKumak = 0
            chunaKumak5 = 0
            chunaKumak8 = 0
            shChongKumak = 0
            ibwon2RoomKumak = 0
            ibwon3RoomKumak = 0
            ibwon2RoomKumak1 = 0
            ibwon3RoomKumak1 = 0
            ibwon2RoomKumak2 = 0
            ibwon3RoomKumak2 = 0
            ' The room amounts come in 2-room and 3-room variants with parts 1, 2 and NP, plus
            ' room totals; every variant is zeroed so room sums restart from 0.
            ibwonRoomChongKumak = 0
            ibwonRoomBonKumak = 0
            ibwon2RoomKumakNP = 0
            ibwon3RoomKumakNP = 0
            drgBaseIbwonKumak = 0
            mediRePresKumak = 0 '2405
            tejangKumak = 0 '2405
            counselKumak = 0 '250221

            ' The base and request totals are cleared last among the general amounts, after every
            ' component they could be built from.
            baseChongKumak = 0
            baseBonKumak = 0
            baseChungKumak = 0
            baseAllKumak = 0
            baseSelectKumak = 0
            baseBigupKumak = 0

            requestKumak = 0
            requestBonKumak = 0
            requestChungKumak = 0
            notPayKumak = 0


            ' The corona and covid related totals are kept in several parallel groups (chorona,
            ' corona, covid, covMed); each group is reset on its own lines, so one group cannot
            ' inherit another group's remainder.
            choronaChongKumak = 0
            choronaBonKumak = 0
            choronaChungKumak = 0
            drgSikdaeBon = 0
            coronaChongKumak = 0
            coronaKumak = 0
            coronaBonKumak = 0
            exemptKumak = 0 ''231009
            hideTuberKumak = 0 ''231220
            resClinicKumak = 0
            inspectKumak = 0
            coronaHomeKumak = 0 ''2101

            covidChongKumak = 0
            covidBonKumak = 0
            covidChungKumak = 0
            covidInjKumak = 0 ''210915 코로나19 서비스 **
            coronaExKumak = 0 ''211029 코로나 예외인정

            herbsKumak1 = 0  '221004
            herbsKumak2 = 0  '221004
            herbsChongKumak = 0  '221004
            herbsBonKumk = 0  '221004
            herbsChungKumak = 0  '221004

            hpChongKumak = 0 '221129 / Heart Sound
            hpBonKumak = 0  '221129 / Heart Sound
            hpvChongKumak = 0  '221129 / Heart Sound
            hpvBonKumak = 0  '221129 / Heart Sound

            houseChongKumak = 0 '230328 재택의료관련
            houseBonKumak = 0 '230328 재택의료관련

            coronaBigupKumak = 0 ''231010 코로나 환자관리료
            coronaBigupJiwonKumak = 0 ''231010 코로나 환자관리료 의료보호지원금
            bohunExChongKumak = 0 ''231130
            bohunExBonKumak = 0 ''231130
            outChongKumak = 0 ''240213
            outCTKumak = 0 ''240213
            ' cbonPercent and cctPercent are reset next to the outpatient totals, apart from
            ' bonPercent and ctPercent reset earlier.
            cbonPercent = 0
            cctPercent = 0

            p50CoronaKumak = 0 '200219 ''정액50% 코로나환자관리료('19~)
            p80CoronaKumak = 0 '200219 ''정액80% 코로나환자관리료('19~)
            p30CoronaKumak = 0 '200219 ''정액30% 코로나환자관리료('20~)
            p90CoronaKumak = 0 '200219 ''정액90% 코로나환자관리료('20~)
            pCoronaJiwonKumak = 0 '200219 ''정액코로나환자관리료 지원금('20)

            herbsBonPercent = 0 '220826


            cdChongKumak = 0
            cdBonKumak = 0
            diffChongKumak = 0
            diffBonKumak = 0
            pDiffChongKumak = 0
            pDiffBonKumak = 0

            covMedChongKumak = 0 '240321
            covMedBonKumak = 0 '240321
            covMedChungKumak = 0 '240321
            covMedKumak = 0 '240321
            covInjKumak = 0 '240321
        End Sub
    End Structure
    ''' <summary>
    ''' Holds the patient header used on settlement output. Every field is text except the numeric
    ''' jrAuto.
    ''' </summary>
    Public Structure accountPatientInfoRecord
        Public jrAuto As Double
        Public Saup As String
        Public Weibgu As String
        Public Chart As String
        Public Yuhyung As String
        Public Jinchal As String
        Public Suname As String
        Public Sex As String
        Public Age As String
        Public birthDay As String
        Public Jumin As String
        Public Gongsang As String
        Public saupKiho As String
        Public Jungno As String
        Public Jongbl As String
        Public Symd As String
        Public Eymd As String
        Public ldrgCode As String
        Public drgCode As String '제출용
        Public Ymd As String
        Public bsCode As String
        Public sldrgCode As String   '제출용2
        ''' <summary>
        ''' Sets every string to "" instead of leaving it Nothing, so calls such as Length or Trim
        ''' on these fields do not throw right after initialization.
        ''' </summary>
        Public Sub Initialize()
            jrAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Suname = ""
            Sex = ""
            Age = ""
            birthDay = ""
            Jumin = ""
            Gongsang = ""
            saupKiho = ""
            Jungno = ""
            Jongbl = ""
            Symd = ""
            Eymd = ""
            ldrgCode = ""
            drgCode = ""
            Ymd = ""
            bsCode = ""
            sldrgCode = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Holds one entry of the calculation list: record keys, the ward, admission and claim dates,
    ''' and the grouping codes the calculation branches on.
    ''' </summary>
    Public Structure calculateListRecord
        Public itAuto As Double
        Public chAuto As Double
        Public Saup As String
        Public Weibgu As String
        Public Chart As String
        Public Yuhyung As String
        Public Jinchal As String
        Public FIbymd As String
        Public Ibymd As String
        Public Teymd As String
        Public Jabo As String
        Public Kwamok As String
        Public Symd As String
        Public Eymd As String
        Public Startymd As String
        Public bohunGubun As String
        Public prevBonKumak As Double
        Public sangGubun As String
        Public dataIndex As String
        Public Chojae As String
        Public Gongsang As String
        Public Pregnant As String
        Public itVCode As String
        Public coronaIndex As String
        Public itSanghae As String
        ''' <summary>
        ''' sangGubun, dataIndex and coronaIndex start as the code "0", not empty, and prevBonKumak
        ''' starts at 0. All other text fields become "".
        ''' </summary>
        Public Sub Initialize()
            itAuto = 0
            chAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            FIbymd = ""
            Ibymd = ""
            Teymd = ""
            Jabo = ""
            Kwamok = ""
            Symd = ""
            Eymd = ""
            Startymd = ""
            bohunGubun = ""
            prevBonKumak = 0
            sangGubun = "0"
            dataIndex = "0"
            Chojae = ""
            Gongsang = ""
            Pregnant = ""
            itVCode = ""
            coronaIndex = "0"
            itSanghae = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Holds the three DataSets a calculation works with. The structure has two kinds of methods:
    ''' the Initialize family only drops references and leaves the fields Nothing, while the Create
    ''' family allocates empty DataSets. A caller must use a Create method before filling or reading
    ''' any table.
    ''' </summary>
    Public Structure calculateDataSetRecord
        Public baseDS As DataSet
        Public ibwonDS As DataSet
        Public jinryoDS As DataSet
        ''' <summary>
        ''' Leaves all three DataSet fields Nothing; any table access before DSCreate or a
        ''' single-set create method raises a null reference error.
        ''' </summary>
        Public Sub Initialize()
            baseDS = Nothing
            ibwonDS = Nothing
            jinryoDS = Nothing
        End Sub
        ''' <summary>
        ''' The per-set Initialize methods let one DataSet be released while the other two stay
        ''' loaded.
        ''' </summary>
        Public Sub baseDSInitialize()
            baseDS = Nothing
        End Sub
        Public Sub ibwonDSInitialize()
            ibwonDS = Nothing
        End Sub
        Public Sub jinryoDSInitialize()
            jinryoDS = Nothing
        End Sub
        ''' <summary>
        ''' Replaces all three fields with new, empty DataSets. Any copy of this structure made
        ''' earlier still points to the old DataSets, because only the references were copied.
        ''' </summary>
        Public Sub DSCreate()
            baseDS = New DataSet
            ibwonDS = New DataSet
            jinryoDS = New DataSet
        End Sub
        ''' <summary>
        ''' The per-set create methods rebuild one DataSet without discarding the other two.
        ''' </summary>
        Public Sub baseDSCreate()
            baseDS = New DataSet
        End Sub
        Public Sub ibwonDSCreate()
            ibwonDS = New DataSet
        End Sub
        Public Sub jinryoDSCreate()
            jinryoDS = New DataSet
        End Sub
    End Structure
    '정산관리 특별계정용 추가
    Public Structure accountCalculateRecord
        ''' <summary>
        ''' suJungji, the day counts and the first date are per-account values kept beside the
        ''' nested records below.
        ''' </summary>
        Public suJungji As String
        Public mediIlsu As Integer
        Public jinryoIlsu As Integer
        Public toyakIlsu As Integer
        Public Jinchal As String
        Public Firstymd As String

        Public preCheckMessage As String '210414
        Public Meonheo As String '210414

        ''' <summary>
        ''' These nested records make up the full calculation state for one account. Initialize
        ''' below resets each of them, so they need no separate reset.
        ''' </summary>
        Public CalculateListField As calculateListRecord
        Public wjR As wjtRecord
        Public itR As ittRecord
        Public totR As totalRecord
        ''' <summary>
        ''' The arrays (trR, dsR, adsR) hold one element after Initialize; callers grow them with
        ''' ReDim Preserve as rows are added.
        ''' </summary>
        Public trR() As treatmentRecord 'If트리거용
        Public dsR() As diseaseRecord 'If트리거용
        Public swR As swRecord '준비수가
        Public kbysR As kibonRecord
        Public apiR As accountPatientInfoRecord '환자정보
        ''' <summary>
        ''' A two-dimensional array that Initialize sizes to indexes 0 to 20 by 0 to 10, which is 21
        ''' by 11 or 231 elements.
        ''' </summary>
        Public hkR(,) As hKumakRecord 'If트리거용
        Public sntR As snTotalRecord
        ''' <summary>
        ''' Holds one calculateDateRecord per calculation date; each element carries its own totals
        ''' and lookup records apart from the account-level ones here.
        ''' </summary>
        Public adsR() As calculateDateRecord
        Public cdsR As calculateDataSetRecord
        ''' <summary>
        ''' Resets scalars first, then calls each nested record's Initialize, then rebuilds the
        ''' arrays. cdsR.Initialize only clears the DataSet references, so a DataSet create method
        ''' is still needed before use.
        ''' </summary>
        Public Sub Initialize()
            suJungji = ""
            mediIlsu = 0
            jinryoIlsu = 0
            toyakIlsu = 0
            Jinchal = ""
            Firstymd = ""
            '210414추가
            preCheckMessage = ""
            Meonheo = "" '210414
            '210414추가
            CalculateListField.Initialize()
            wjR.Initialize()
            itR.Initialize()
            totR.Initialize()

            ' Setting the array to Nothing first leaves ReDim Preserve nothing to keep, so the
            ' result is a new one-element array (index 0). That element holds default structure
            ' values, so its string fields are Nothing and its own Initialize has not run.
            trR = Nothing
            ReDim Preserve trR(0)
            dsR = Nothing
            ReDim Preserve dsR(0)
            swR.Initialize()
            kbysR.Initialize()
            apiR.Initialize()
            hkR = Nothing
            ' hkR is rebuilt as a 21 by 11 grid (indexes 0 to 20 and 0 to 10) of default elements.
            ' Any earlier contents are dropped because the array was set to Nothing just above.
            ReDim Preserve hkR(20, 10)
            sntR.Initialize()
            adsR = Nothing
            ReDim Preserve adsR(0)
            cdsR.Initialize()
        End Sub
    End Structure
    ''' <summary>
    ''' Holds the calculation state for one date: department codes, the DRG codes with their added
    ''' amount, the lookup records and a separate totals record. Sums kept here do not update the
    ''' account-level totR on their own.
    ''' </summary>
    Public Structure calculateDateRecord
        Public Kwamok As String
        Public jsKwamok As String
        Public tKwamok As String ' transfor Kwamok
        Public drgCode As String
        Public drgAddKumak As Double
        Public ldrgCode As String
        Public adrgCode As String
        Public suJungji As String
        Public Jumymd As String
        Public sldrgCode As String
        Public kbysR As kibonRecord
        Public hinfoR As hospitalInfoDateRecord ''220503
        Public chkR As checkRecord ''220503
        Public jrR As jrRecord
        Public jyR() As jyRecord
        Public jsR() As jsRecord
        Public jcR() As jcRecord
        Public kbR() As kbRecord
        Public msg4R As message4Record ''220306
        Public careR As careSupplyRecord ''221134
        Public swR As swRecord '준비수가
        Public totR As totalRecord
        Public hkR(,) As hKumakRecord 'If트리거용
        Public trR() As treatmentRecord 'If트리거용
        Public dsR() As diseaseRecord 'If트리거용
        Public sntR As snTotalRecord
        Public cdsR As calculateDataSetRecord
        ''' <summary>
        ''' Follows the same pattern as the account bundle: scalars are cleared, nested records are
        ''' initialized, and each array becomes a one-element array of uninitialized elements. hkR
        ''' becomes the 21 by 11 grid.
        ''' </summary>
        Public Sub Initialize()
            Kwamok = ""
            jsKwamok = ""
            tKwamok = ""
            drgCode = ""
            drgAddKumak = 0
            ldrgCode = ""
            adrgCode = ""
            suJungji = ""
            Jumymd = ""
            sldrgCode = ""
            kbysR.Initialize()
            hinfoR.Initialize()
            chkR.Initialize()
            jrR.Initialize()
            ' The four lookup arrays (jyR, jsR, jcR, kbR) are each dropped and rebuilt to index 0,
            ' so a date entry never keeps rows from a previous date.
            jyR = Nothing
            ReDim Preserve jyR(0)
            jsR = Nothing
            ReDim Preserve jsR(0)
            jcR = Nothing
            ReDim Preserve jcR(0)
            kbR = Nothing
            ReDim Preserve kbR(0)
            msg4R.Initialize()
            careR.Initialize()
            swR.Initialize()
            totR.Initialize()
            hkR = Nothing
            ReDim Preserve hkR(20, 10)
            trR = Nothing
            ReDim Preserve trR(0)
            dsR = Nothing
            ReDim Preserve dsR(0)
            sntR.Initialize()
            cdsR.Initialize()
        End Sub
    End Structure
    ''' <summary>
    ''' Holds the detail output: one list record, one item-list record, code and disease arrays, and
    ''' three sub-total records whose comments mark them total, report and detail.
    ''' </summary>
    Public Structure accountDetailRecord
        Public dlR As detailListRecord
        Public dilR As detailItemListRecord
        Public dclR() As detailCodeListRecord
        Public ddlR() As detailDiseaseListRecord
        Public tstsR As snTotalSubRecord 'total
        Public rstsR As snTotalSubRecord 'report
        Public dstsR As snTotalSubRecord 'detail
        ''' <summary>
        ''' dclR and ddlR are rebuilt as one-element arrays; the three sub-total records are each
        ''' initialized on their own so they start from the same blank state.
        ''' </summary>
        Public Sub Initialize()
            dlR.Initialize()
            dilR.Initialize()
            dclR = Nothing
            ReDim Preserve dclR(0)
            ddlR = Nothing
            ReDim Preserve ddlR(0)
            tstsR.Initialize()
            rstsR.Initialize()
            dstsR.Initialize()
        End Sub
    End Structure
    ''' <summary>
    ''' Holds one payment and its issuing institution: payment amounts by method, discount and
    ''' unpaid amounts with their reasons, and the institution's identity fields printed on
    ''' documents.
    ''' </summary>
    Public Structure accountInfoRecord
        Public snAuto As Double
        Public sunapGu As String '선별납구분 0 | 납금구분 0/1/2, 외국인여부1 ---->
        Public magamGu As String
        Public Snymd As String
        Public Fymd As String
        Public Lymd As String
        Public cashKumak As Double
        Public cardKumak As Double
        Public cashYongKumak As Double '입원진료비 납부금에서 외상장부금해당
        Public dcKumak As Double
        Public dcSayu As String
        Public misuKumak As Double
        Public misuSayu As String
        Public drgCode As String
        Public Gonghyu As String
        Public Night As String
        Public Yoyangkiho As String
        Public hosName As String '의료기관명
        Public saupNO As String '사업자번호
        Public hosDaepyo As String '대표자
        Public hosTel As String '전화번호
        Public hosFax As String 'fax번호
        Public hosJuso As String '의료기관주소
        ''' <summary>
        ''' Amounts go to 0 and all text to "", including the institution fields, so those must be
        ''' filled again after each Initialize.
        ''' </summary>
        Public Sub Initialize()
            snAuto = 0
            sunapGu = ""
            magamGu = ""
            Snymd = ""
            Lymd = ""
            Fymd = ""
            cashKumak = 0
            cardKumak = 0
            cashYongKumak = 0
            dcKumak = 0
            dcSayu = ""
            misuKumak = 0
            misuSayu = ""
            drgCode = ""
            Gonghyu = ""
            Night = ""
            Yoyangkiho = ""
            hosName = ""
            saupNO = ""
            hosDaepyo = ""
            hosTel = ""
            hosFax = ""
            hosJuso = ""
        End Sub
    End Structure
    '정산관리 선별확인서

    Public Structure termListRecord
        ''' <summary>
        ''' Holds one period entry of the receipt; Exception starts as False, so a new entry counts
        ''' as an ordinary period until set.
        ''' </summary>
        Public Startymd As String
        Public Sang As String
        Public Symd As String
        Public Eymd As String
        Public Exception As Boolean 'MRI 총정률제외기간여부
        Public Sub Initialize()
            Startymd = ""
            Sang = ""
            Symd = ""
            Eymd = ""
            Exception = False
        End Sub
    End Structure
    'accountReceiptRecord정산관리 총괄영수확인서
    Public Structure accountReceiptRecord
        ''' <summary>
        ''' jinryoIlsu, bonKumak and sangKumak are receipt-level results kept beside the copied
        ''' account records below.
        ''' </summary>
        Public jinryoIlsu As Integer
        Public bonKumak As Double '본인금액상계 후 원천징수후본인부담금
        Public sangKumak As Double '본인금액상계 후 본인일부부담금
        Public tlR() As termListRecord
        Public aiR As accountInfoRecord
        Public apiR As accountPatientInfoRecord
        Public totR As totalRecord
        Public trR() As treatmentRecord
        Public dsR() As diseaseRecord
        Public hkR(,) As hKumakRecord 'foreign user check
        Public sntR As snTotalRecord
        Public swR As swRecord
        ''' <summary>
        ''' tlR becomes a one-element array, so a freshly initialized receipt already reports one
        ''' (blank) period entry. Code counting periods by array length must skip or fill index 0.
        ''' </summary>
        Public Sub Initialize()
            jinryoIlsu = 0
            bonKumak = 0
            sangKumak = 0
            tlR = Nothing
            ReDim Preserve tlR(0)
            aiR.Initialize()
            apiR.Initialize()
            totR.Initialize()
            trR = Nothing
            ReDim Preserve trR(0)
            dsR = Nothing
            ReDim Preserve dsR(0)
            ' hkR is rebuilt to the same 21 by 11 shape used by the calculation bundles, so grids
            ' copied between these records line up by index.
            hkR = Nothing
            ReDim Preserve hkR(20, 10)
            sntR.Initialize()
            swR.Initialize()
        End Sub
    End Structure
    '***********************************************

    'giRecord-생성정보테이블
    Partial Public Structure giRecord
        ''' <summary>
        ''' Holds one claim generation row, almost all text or numbers with per-field meanings in
        ''' the trailing comments. The ExtraField slots are plain strings with no format the shown
        ''' code imposes.
        ''' </summary>
        Public Week As String '진료주기
        Public Section As String '청구구분
        Public Saup As String '사업장기호
        Public Weibgu As String '외래구분
        Public Chart As String '차트번호
        Public Yuhyung As String '유형구분
        Public ackGubun As String '접수구분
        Public Inymd As String '접수일자
        ''' <summary>
        ''' Dup and the Haesu counts are Integer while the money fields are Double, so counts and
        ''' amounts need a conversion when they are combined.
        ''' </summary>
        Public Dup As Integer '다중구분
        Public Jy As String '진료과목
        Public yulAek As String '보험유형
        Public Sutak As String '수탁구분
        Public Saupkiho As String '사업자기호
        Public Jungno As String '정번호
        Public Piboname As String '의료기관명
        Public Suname As String '수진자 명
        Public Jumin As String '주민번호
        Public machiNo As String '달용자식별번호
        Public Ilsu As Integer '청구일수
        Public Kigan As Integer '실내원일수
        Public Naewonil As String '내원일수
        Public Subtotal1 As Double '합계금액(1)
        Public Subtotal2 As Double '합계금애(2)
        Public Gasanyul As Integer '가산율
        Public Gasankum As Double '가산금액
        ''' <summary>
        ''' Chong, CopayAmount and Chung sit beside the separate chongKumak, bChong and aChong
        ''' fields below; each is its own field, and setting one does not update the others.
        ''' </summary>
        Public Chong As Double '총진료비
        Public CopayAmount As Double '본인부담금액
        Public Chung As Double '청구금액
        Public Gongsangchk As String '산재점검
        Public choHaesu As Integer '초진해수
        Public choSimHaesu As Integer '초진심해수
        Public jaeHaesu As Integer '재진해수
        Public jaeSimHaesu As Integer '재진심해수
        Public balhangHaesu As Integer '발행해수
        Public ctChong As Double 'CT총진료비
        Public mriChong As Double 'MRI진료비
        Public Jongbl As String '종별구분
        Public Jangkikum As Double '장기요양금액
        Public Daebulkum As Double '대불금액
        Public machiName As String '달용자명
        Public machiJumin As String '달용자주민번호
        Public Ibymd As String '입내원 일자
        Public Chymd As String '청구개시일 일지
        Public Teymd As String '청구종료일 일자
        Public chojinTime As String '초진조정시간
        Public teTime As String 'TE총시간
        Public Gongjechk As String '공제 CHECK
        Public Gongjeno As String '공제번호
        Public Ilyun As String '일련번호
        Public beforeIlyun As String '압일련번호
        Public Chunggu As String '청구구분
        Public simsaChasu As String '심사차수
        Public Jupsuno As String '접수번호
        Public nextIlyun As String '후속일련번호
        Public Sayu As String '병원코드
        Public Style As String '내역서 스타일
        Public jinchalHaesu As Integer '진찰해수
        Public jinChongkum As Double '진찰총금액
        Public chaChungkum As Double '차청구금액
        Public okChk As String '작업완료 CHECK
        Public Username As String 'User 명
        Public chongKumak As Double
        Public bChung As Double '본인청구금액
        Public bChong As Double '본인총금액
        Public aChong As Double '공단총금액
        Public ExtraField1 As String 'choChong,jaeChong,balhangChong
        Public ExtraField2 As String '실제내원(환일수),점심시간TE, bohunYul
        Public ExtraField3 As String '합산점정결과, chung40, cho9304
        Public ExtraField4 As String 'cho40,jae40
        Public ExtraField5 As String 'mfSection, jinchalNight
        Public ExtraField6 As String '세부구분, bohunNo
        Public ExtraField7 As String '실내과급여기준
        Public ExtraField8 As String
        Public ExtraField9 As String
        Public ExtraField10 As String
        Public Jiwon As Double '의료급여지원금
        Public disChoSimHaesu As Integer '차상위초진심해수
        Public disJaeSimHaesu As Integer
        Public disJinchalHaesu As Integer
        Public disJinChongkum As Double
        Public sChong As Double '선별총금액
        Public drugMargin As Double '약제비차액
        Public achongKumak As Double '공단총금액
        Public bhbonKumak As Double '본인부담금(보훈)
        Public acceptNO As String '보훈접수번호
        Public vouchNO As String '보훈증번호
        Public jaboKiho As String '자보연계번호
        ''' <summary>
        ''' The p-prefixed fields here match the pChongKumak, pBonKumak, pChungKumak and
        ''' pBChungKumak totals reset in totalRecord.Initialize.
        ''' </summary>
        Public pChongKumak As Double '행위총금액
        Public pBonKumak As Double '행위본인부담금
        Public pChungKumak As Double '행위청구금액
        Public pbChungKumak As Double '행위본인청구금액
        Public wfIbymd As String ' 1701 소견서입력/제출유예 대상 입원기간
        Public ExtraField11 As String
        Public ExtraField12 As String
        Public ExtraField13 As String
        Public ExtraField14 As String
        Public ExtraField15 As String
        Public FIbymd As String '결핵구분 강제분리
        Public sjGubun As String '결핵(의보):결핵환자 조기발견 및 가족검진사업 대상환자여부
        Public bohunKumak As Double '보훈본인부담금
        Public Bohun As String '응급실식대구분
        Public bohunNO As String '보훈번호
        Public drgCode As String '디알지코드
        Public drgSebu As String '개선 drg 적용 0603
        Public prevJupsuNO As String '전자매체서식지접수번호,건수 & "PREVNO:" & prevJupsuNO
        Public hChongKumak As Double 'es환자 따로 관리되던거 추가
        Public encType As String '단체/계약처 구분
        Public gajungIndex As String '가산인산화 비급여 적용 산정필터(건보요양청구시스템에서 화면재계산시 가산치 적용)
        Public drgKumak As Double 'drg입원
        Public dchongKumak As Double '상해외인정 입원
        Public ExtraField16 As String
        Public ExtraField17 As String '전략담당의사여부 압축완료..19-3-203-1
        Public ExtraField18 As String '요양병원입원료 별지서식삭제 plus & 요양 출산 위험산모 산전검사비
        Public ExtraField19 As String '강직성척추염
        Public ExtraField20 As String
        Public itVcode As String '코로나환자관리료V코드
        Public ChungguNO As String '청구번호
        Public Ym As String
        Public dbGFile As String
        Public dbGubun As String
        Public Gyungro As String
        Public Result As String
        Public gdbName As String
        Public samVersion As String
        Public birthDay As String
        Public Sex As String
        Public Age As String
        Public Jinchal As String
        Public jinchalName As String
        Public Category As String
        Public itSanghae As String '상해구분
        Public ExtraField21 As String '220105-kc 정액 사대상자 우선 적용파일 20210830~
        Public ExtraField22 As String
        Public ExtraField23 As String
        Public ExtraField24 As String
        Public ExtraField25 As String
        Public ExtraField26 As String
        Public ExtraField27 As String
        Public ExtraField28 As String
        Public ExtraField29 As String
        Public ExtraField30 As String
        ''' <summary>
        ''' lastRoom and itJabo close the row; like every field of this structure they start as
        ''' Nothing or 0 in a new instance.
        ''' </summary>
        Public lastRoom As String  're보훈
        Public itJabo As String  're보훈
    End Structure
End Class
