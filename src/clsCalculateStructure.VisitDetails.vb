' Declares value-type records for calculation data, print rows, detail rows read from a DataRow,
' prescription data with an item list, and infection list entries. Every structure except
' infectListRecord has an Initialize method that sets the fields it covers to "", 0, False,
' Nothing or a fixed "0". Callers must run it before reading string or array fields, because a
' freshly declared structure holds Nothing in them. ayRecord nests kibonRecord, totalRecord and
' arrays of other record types, and resets them through their own Initialize or by reallocating
' the arrays. Assigning a structure copies its fields, but the arrays, lists and images it holds
' stay shared between the copies.
Partial Public Class clsCalculateStructure

#Region "Structure"

    ''' <summary>
    ''' Flat record of flags, counters, amounts and codes, plus nested detail arrays. Because it is
    ''' a structure, changing a copy's scalar fields leaves the original alone. Changes to elements
    ''' of Naewonil, trR, dsR, cgR, pcR, ylR or hkR show through every copy that shares those
    ''' arrays.
    ''' </summary>
    Public Structure ayRecord
        Dim Section As String
        Dim Jy As String
        Dim ackGubun As String
        Dim Ymd As String
        Dim Symd As String
        Dim Eymd As String
        Dim Ilsu As Integer
        Dim AIlsu As Integer
        Dim ABonKumak As Double
        Dim Susulyn As String
        Dim ToyakIlsu As Integer
        Dim MedIlsu As Integer
        Dim InjIlsu As Integer
        Dim Chocnt As Integer           ' 초진가산건수
        Dim Chosimcnt As Integer        ' 초진가산건수
        Dim Jaecnt As Integer           ' 재진가산건수
        Dim Jaesimcnt As Integer        ' 재진가산건수
        Dim disChosimcnt As Integer     ' 질환제외 초진가산건수
        Dim disJaesimcnt As Integer     ' 질환제외 재진가산건수
        Dim Machiname As String
        Dim Machino As String
        Dim Machijumin As String
        ''' <summary>
        ''' Dynamic array that stays Nothing until Initialize sizes it, so indexing it on an
        ''' uninitialized record throws.
        ''' </summary>
        Dim Naewonil() As String
        Dim Yewe As String
        Dim Bohoja As String
        Dim Sugagubun As String
        Dim NpToyak As Integer
        Dim NpChongto As Integer
        Dim sjGubun As String
        Dim drCode As String
        Dim drgCode As String
        ''' <summary>
        ''' These amounts are Double, so they can carry fractional values and binary rounding until
        ''' some code converts or rounds them.
        ''' </summary>
        Dim drgChong As Double          ' 진찰료 총점
        Dim drgBon As Double            ' 본인부담금
        Dim drgChung As Double          ' 청구액
        Dim drgSebu As String
        Dim drgDown As Double
        Dim drgUp As Double
        Dim drgIlsu As Integer
        Dim drgSikdaeBon As Double      ' 식대본인부담금
        Dim drgGasan1 As String
        Dim drgGasan2 As String
        Dim drgGasan3 As String
        Dim drgDavinch As String
        Dim drgGonghyu As String
        Dim drgNight As String
        Dim drgName As String
        Dim drgOpDate As String
        Dim drgWeight As String
        Dim drgExceptionIndex As String
        Dim drgLensExist As Boolean
        Dim drgExChongKumak As Double
        Dim drgExBonKumak As Double
        Dim Jongbl As String            ' 만성질환 여부
        Dim Jiwon As Double             ' 본인부담금 상환액
        Dim ToyakHaesu As Integer       ' 투약해수
        Dim Nbhaesu As Integer          ' 일부투약해수
        Dim Wihaesu As Integer          ' 후시환해수
        Dim Cherhaesu As Integer        ' 처방해수
        Dim Cherhaesunp As Integer      ' 처방해수
        Dim Yakkum As Double            ' 약품금액
        Dim It9 As String               ' 외래암환자 등록번호(9)
        Dim rDay As Integer             ' 경과일수
        Dim Gongsang As String          ' 공상 산재 마크 Y:00000
        ''' <summary>
        ''' The switch fields are numbered with gaps (there is no Sw2, Sw10 or Sw11, for example).
        ''' Each is "" after Initialize, so testing a switch means comparing against a specific
        ''' value, not Nothing.
        ''' </summary>
        Dim Sw1 As String
        Dim Sw3 As String
        Dim Sw4 As String
        Dim Sw5 As String
        Dim Sw6 As String
        Dim Sw7 As String
        Dim Sw8 As String
        Dim Sw9 As String
        Dim Sw12 As String
        Dim Sw13 As String
        Dim Sw16 As String
        Dim Sw18 As String
        Dim Sw20 As String
        Dim Sw23 As String
        Dim Sw25 As String
        Dim Sw26 As String
        Dim Sw27 As String
        Dim Sw29 As String
        Dim Sw28 As String
        Dim Sw30 As String
        Dim Sw31 As String
        Dim Sw32 As String
        Dim Sw33 As String
        Dim Sw34 As String
        Dim Sw35 As String
        Dim Sw36 As String
        Dim Sw37 As String
        Dim Sw38 As String
        Dim Sw39 As String
        Dim Sw40 As String
        Dim Sw44 As String
        Dim Sw45 As String
        Dim Sw46 As String
        Dim Sw47 As String
        Dim Sw51 As String
        Dim Sw52 As String
        Dim Sw53 As String
        Dim vCode As String
        Dim opTestWork As String
        Dim chronicTestWork As String
        Dim voucherTestWork As String
        Dim testWorkStatus As String
        Dim notAddIlsu As Boolean
        Dim sisulOutCheck As String
        Dim smartTestWork As String
        Dim mediRePrescribe As String
        Dim roomException As Boolean
        Dim mansugAdded As String
        Dim swNai As Integer
        Dim GajungYN As String
        Dim jinHaesu As Integer
        Dim lastImjongDate As String
        Dim wdrgFirstImjongDate As String
        Dim wdrgLastImjongDate As String
        Dim hyupjinYn As String
        Dim Tusukyn As String
        Dim jinKumak As Double
        Dim docJinchal As String
        Dim docKind As String
        Dim docMeonheo As String
        Dim jaboKiho As String
        Dim acceptNO As String
        Dim vouchNO As String
        Dim Npyn As String
        Dim Sanghae As String
        Dim highRiskPregnant As String
        Dim itVCode As String
        Dim choronaSupport As String
        Dim msg4SpecialCode As String
        Dim isMT014 As Boolean
        Dim resClinic As String
        Dim isInspect As Boolean
        Dim coronaHomeTherapy As String
        Dim coronaHomeTheapyIndex As String
        Dim Sex As String
        Dim Age As String
        Dim Jinchal As String
        Dim jinchalName As String
        Dim coronaTherapyCenter As String
        Dim spyGubun As String
        Dim fastAntigenTest As String
        Dim jrGubun As String
        Dim coronaConfrontationTherapy As String
        Dim coronaSisulVisit As String
        Dim otherTherapy As String
        Dim otherStatus As Integer
        Dim otherIndex As String
        Dim itSanghae As String
        Dim coronaTherapy As String
        Dim coronaSisulTherapy As String
        Dim coronaPsySisulVisit As String
        Dim coronaJangSisulVisit As String
        Dim herbsTestWork As String
        Dim herbsDisease As String
        Dim 장애인주치의 As String
        Dim 장애인주치의검진바우처 As String
        Dim 일차의료방문진료시범사업 As String
        Dim 일차의료방문진료타상병 As String
        Dim 일차의료방문진료특정대상자 As String
        Dim bsType As String
        Dim outConsult As String
        Dim 외래산정특례협진여부 As String
        Dim 코로나19진단검사여부 As String
        Dim 코로나19진단검사여부제외 As String
        Dim 비대면진료시범사업 As String
        Dim 자립준비대상자 As String
        Dim 보훈감면환자 As String
        Dim 일차의료만성질환 As String
        Dim 일차의료만성질환시범사업 As String
        Dim 본인부담차등대상 As String
        Dim 상종구조전환진료의뢰 As String
        Dim 상종구조전환회송관리 As String
        Dim vsCode As String
        ''' <summary>
        ''' Stored inline as a structure field, so ayRecord.Initialize can reset it in place by
        ''' calling its Initialize instead of assigning a new value.
        ''' </summary>
        Dim kbysR As kibonRecord
        ''' <summary>
        ''' The detail arrays are Nothing until Initialize reallocates each to one default element
        ''' at index 0. A freshly reset set therefore has UBound 0, not -1, and element 0 exists but
        ''' holds default values.
        ''' </summary>
        Dim trR() As treatmentRecord            ' Treat Info.
        Dim dsR() As diseaseRecord              ' Disease Info.
        Dim cgR() As chamgoRecord               ' Chamgo Info.
        Dim pcR() As prescriptionCodeRecord     ' Prescription Info.
        Dim ylR() As ysCodeListRecord           ' ys Info.
        Dim totR As totalRecord                 ' Total Info.
        ''' <summary>
        ''' VB array bounds are inclusive, so the (20, 10) allocation yields 21 × 11 = 231 elements,
        ''' indexed 0 to 20 and 0 to 10.
        ''' </summary>
        Dim hkR(,) As hKumakRecord              ' 20, 10, 금액정보
        Dim Hanbang As Boolean                  ' 한방재진
        Dim gasanPer As Integer

        ''' <summary>
        ''' Run this on every new or reused ayRecord before use. It replaces Nothing strings with
        ''' "", zeroes counters and amounts, and rebuilds every array, discarding earlier contents.
        ''' drgExceptionIndex and resClinic get "0" instead of "", so checks on those two see "0"
        ''' right after a reset.
        ''' </summary>
        Sub Initialize()
            Section = ""
            Jy = ""
            ackGubun = ""
            Ymd = ""
            Symd = ""
            Eymd = ""
            Ilsu = 0
            AIlsu = 0
            ABonKumak = 0
            Susulyn = ""
            ToyakIlsu = 0
            MedIlsu = 0
            InjIlsu = 0
            Chocnt = 0              ' 초진가산건수
            Chosimcnt = 0           ' 초진가산건수
            Jaecnt = 0              ' 재진가산건수
            Jaesimcnt = 0           ' 재진가산건수
            disChosimcnt = 0        ' 질환제외 초진가산건수
            disJaesimcnt = 0        ' 질환제외 재진가산건수
            Machiname = ""
            Machino = ""
            Machijumin = ""
            ' Upper bound 31 creates indexes 0 to 31. The loop fills only 1 to 31 with "0", so
            ' index 0 stays Nothing and loops over the array should start at 1.
            ReDim Naewonil(31)
            For ii As Integer = 1 To 31
                Naewonil(ii) = "0"
            Next ii
            Yewe = ""
            Bohoja = ""
            Sugagubun = ""
            NpToyak = 0
            NpChongto = 0
            sjGubun = ""
            drCode = ""
            drgCode = ""
            drgChong = 0            ' 진찰료 총점
            drgBon = 0              ' 본인부담금
            drgChung = 0            ' 청구액
            drgSebu = ""
            drgDown = 0
            drgUp = 0
            drgIlsu = 0
            drgSikdaeBon = 0        ' 식대본인부담금
            drgGasan1 = ""
            drgGasan2 = ""
            drgGasan3 = ""
            drgDavinch = ""
            drgGonghyu = ""
            drgNight = ""
            drgName = ""
            drgOpDate = ""
            drgWeight = ""
            ' Defaults to "0" rather than "", so a comparison with "0" is true on a freshly reset
            ' record while a comparison with "" is false.
            drgExceptionIndex = "0"
            drgLensExist = False
            drgExChongKumak = 0
            drgExBonKumak = 0
            Jongbl = ""             ' 만성질환 여부
            Jiwon = 0               ' 본인부담금 상환액
            ToyakHaesu = 0          ' 투약해수
            Nbhaesu = 0             ' 일부투약해수
            Wihaesu = 0             ' 후시환해수
            Cherhaesu = 0           ' 처방해수
            Cherhaesunp = 0         ' 처방해수
            Yakkum = 0              ' 약품금액
            It9 = ""                ' 외래암환자 등록번호(9)
            rDay = 0                ' 경과일수
            Gongsang = ""
            Sw1 = ""
            Sw3 = ""
            Sw4 = ""
            Sw5 = ""
            Sw6 = ""
            Sw7 = ""
            Sw8 = ""
            Sw9 = ""
            Sw12 = ""
            Sw13 = ""
            Sw16 = ""
            Sw18 = ""
            Sw20 = ""
            Sw23 = ""
            Sw25 = ""
            Sw26 = ""
            Sw27 = ""
            Sw29 = ""
            Sw28 = ""
            Sw30 = ""
            Sw31 = ""
            Sw32 = ""
            Sw33 = ""
            Sw34 = ""
            Sw35 = ""
            Sw36 = ""
            Sw37 = ""
            Sw38 = ""
            Sw39 = ""
            Sw40 = ""
            Sw44 = ""
            Sw45 = ""
            Sw46 = ""
            Sw47 = ""
            Sw51 = ""
            Sw52 = ""
            Sw53 = ""
            vCode = ""
            opTestWork = ""
            chronicTestWork = ""
            voucherTestWork = ""
            testWorkStatus = ""
            notAddIlsu = False
            sisulOutCheck = ""
            smartTestWork = ""
            mediRePrescribe = ""
            roomException = False
            mansugAdded = ""
            swNai = 0
            GajungYN = ""
            jinHaesu = 0
            lastImjongDate = ""
            wdrgFirstImjongDate = ""
            wdrgLastImjongDate = ""
            hyupjinYn = ""
            Tusukyn = ""
            jinKumak = 0
            docJinchal = ""
            docKind = ""
            docMeonheo = ""
            jaboKiho = ""
            acceptNO = ""
            vouchNO = ""
            Npyn = ""
            Sanghae = ""
            highRiskPregnant = ""
            itVCode = ""
            choronaSupport = ""
            msg4SpecialCode = ""
            isMT014 = False
            ' Like drgExceptionIndex, this starts as "0", not "", after a reset.
            resClinic = "0"
            isInspect = False
            coronaHomeTherapy = ""
            coronaHomeTheapyIndex = ""
            Sex = ""
            Age = ""
            Jinchal = ""
            jinchalName = ""
            coronaTherapyCenter = ""
            spyGubun = ""
            fastAntigenTest = ""
            jrGubun = ""
            coronaConfrontationTherapy = ""
            coronaSisulVisit = ""
            otherTherapy = ""
            otherStatus = 0
            otherIndex = ""
            itSanghae = ""
            coronaTherapy = ""
            coronaSisulTherapy = ""
            coronaPsySisulVisit = ""
            coronaJangSisulVisit = ""
            herbsTestWork = ""
            herbsDisease = ""
            장애인주치의 = ""
            장애인주치의검진바우처 = ""
            일차의료방문진료시범사업 = ""
            일차의료방문진료타상병 = ""
            일차의료방문진료특정대상자 = ""
            bsType = ""
            outConsult = ""
            외래산정특례협진여부 = ""
            코로나19진단검사여부 = ""
            코로나19진단검사여부제외 = ""
            비대면진료시범사업 = ""
            자립준비대상자 = ""
            보훈감면환자 = ""
            일차의료만성질환 = ""
            일차의료만성질환시범사업 = ""
            본인부담차등대상 = ""
            상종구조전환진료의뢰 = ""
            상종구조전환회송관리 = ""
            vsCode = ""
            ' kbysR and totR are reset by their own Initialize rather than replaced, so whatever
            ' those methods set becomes the baseline for this record.
            kbysR.Initialize()                              ' Kibon Info.
            ' ReDim without Preserve allocates a fresh one-element array. Any other ayRecord copy
            ' that shared the old array keeps it, contents included.
            ReDim trR(0)                                    ' Treat Info.
            ReDim dsR(0)                                    ' Disease Info.
            ReDim cgR(0)                                    ' Chamgo Info.
            ReDim pcR(0)                                    ' Prescription Info.
            ReDim ylR(0)                                    ' Ys Info.
            totR.Initialize()                               ' Total Info.
            ' The elements are default hKumakRecord values that have not been through Initialize.
            ReDim hkR(20, 10) ' 20, 10, 금액정보
            Hanbang = False
            gasanPer = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Print-row record. Ilto is Double, so it can hold fractions, while Dup, Haesu and Chongto are
    ''' Long whole numbers.
    ''' </summary>
    Structure prnRecords
        Dim Auto As Double
        Dim Saup As String
        Dim Chart As String
        Dim Ibymd As String
        Dim Ymd As String
        Dim Eymd As String
        Dim Gubun As String
        Dim Dup As Long
        Dim ysCode As String
        Dim ysMyung As String
        Dim Ilto As Double
        Dim Haesu As Long
        Dim Chongto As Long
        Dim Yongbup As String
        Dim Chamgo As String
        Dim hCode As String
        Dim mCode As String
        Dim Usernmae As String
        Dim DC As String
        Dim inDate As String
        Dim Update As String
        Dim dcDate As String
        Dim upUser As String
        Dim dcUser As String
        Dim inSign As Integer
        Dim upSign As Integer
        Dim dcSign As Integer
        Dim inCert As String
        Dim upCert As String
        Dim dcCert As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        ''' <summary>
        ''' Needed because a declared prnRecords holds Nothing in every String field. Afterwards
        ''' every string is "" and every number 0, with no field left at Nothing.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            Saup = ""
            Chart = ""
            Ibymd = ""
            Ymd = ""
            Eymd = ""
            Gubun = ""
            Dup = 0
            ysCode = ""
            ysMyung = ""
            Ilto = 0
            Haesu = 0
            Chongto = 0
            Yongbup = ""
            Chamgo = ""
            hCode = ""
            mCode = ""
            Usernmae = ""
            DC = ""
            inDate = ""
            Update = ""
            dcDate = ""
            upUser = ""
            dcUser = ""
            inSign = 0
            upSign = 0
            dcSign = 0
            inCert = ""
            upCert = ""
            dcCert = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Record whose Kc string array is unusable until Initialize allocates it.
    ''' </summary>
    Structure kcRecord
        Dim Auto As Double
        Dim Chart As String
        Dim Yuhyung As String
        Dim Ymd As String
        Dim kcTime As String
        ''' <summary>
        ''' Initialize gives Kc indexes 0 to 10 and fills only 1 to 10 with "". That leaves ten
        ''' one-based slots, with index 0 still Nothing.
        ''' </summary>
        Dim Kc() As String
        Dim Usernmae As String
        ''' <summary>
        ''' Resets scalars to "" or 0 and replaces Kc with a new array, so a copy holding the
        ''' previous Kc array keeps its values.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            Chart = ""
            Yuhyung = ""
            Ymd = ""
            kcTime = ""
            ReDim Kc(10)
            For ii As Integer = 1 To 10
                Kc(ii) = ""
            Next ii
            Usernmae = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Detail-row record that can be filled from a DataRow through New or cleared with Initialize.
    ''' New never reads CellGubun or any field after it (SkTabSelected, the name fields, Tag, image,
    ''' ObjectData), so those stay at Nothing or False after construction.
    ''' </summary>
    Structure ddRecord
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ymd As String
        Dim Dup As Integer
        Dim Chojae As String
        Dim Gubun As String
        Dim Code As String
        Dim Myung As String
        ''' <summary>
        ''' Ilto, Haesu and Chongto are trimmed strings here, unlike the numeric fields of the same
        ''' names in prnRecords, so arithmetic on them needs an explicit conversion.
        ''' </summary>
        Dim Ilto As String
        Dim Haesu As String
        Dim Chongto As String
        Dim Yongbup As String
        Dim Gupyeo As String
        Dim Yewe As String
        Dim Gyobu As String
        Dim Username As String
        Dim Chamgo As String
        Dim hCode As String
        Dim mCode As String
        ''' <summary>
        ''' Seq and mcSeq are Long while Dup is Integer. A value read from the row that exceeds
        ''' Integer range therefore fits in the first two but not in Dup.
        ''' </summary>
        Dim Seq As Long
        Dim mcSeq As Long
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        'for 보룸
        Dim Basis As String
        Dim seCode As String
        Dim Chim As String
        Dim Hyul1 As String
        Dim Hyul2 As String
        Dim Hyul3 As String
        Dim CellGubun As String

        Dim SkTabSelected As Boolean
        Dim chojaeName As String
        Dim weibName As String
        Dim yuhyungName As String
        Dim junyongMyung As String
        Dim Tag As String
        ''' <summary>
        ''' Reference type: copying a ddRecord shares the same Image object. Initialize only drops
        ''' this record's reference; setting it to Nothing does not dispose the image.
        ''' </summary>
        Dim image As System.Drawing.Image

        ''' <summary>
        ''' Untyped slot that New never sets and Initialize clears to Nothing.
        ''' </summary>
        Dim ObjectData As Object

        ''' <summary>
        ''' Reads each dd_ column by name, so the row's table may lack any of them; a missing column
        ''' and a DBNull value both become Nothing. String fields then pass through &amp; "" and
        ''' Trim, so "  A01 " in dd_code gives Code = "A01" and a null gives "". Dup, Seq and mcSeq
        ''' take the Object directly: Nothing converts to 0, and other values go through VB's
        ''' numeric conversion, which throws if the value cannot convert.
        ''' </summary>
        Public Sub New(ByVal dRc As DataRow)
            ' Checks the row's own table for the column first, because indexing a DataRow by a
            ' column name it lacks throws. Returning Nothing instead lets rows from tables with
            ' fewer columns still build a record.
            Dim itemData = Function(colNm As Object)
                                If dRc.Table.Columns.Contains(colNm) = False Then Return Nothing

                                Return dRc(colNm)
                            End Function

            ' Maps DBNull to Nothing and passes every other value through unchanged. This matters
            ' for Dup, Seq and mcSeq, whose conversion from Object turns Nothing into 0 but throws
            ' on DBNull.
            Dim dataExchange = Function(data As Object)
                                   If IsDBNull(data) = False Then Return data

                                   Return Nothing
                               End Function

            ' Pattern used for every string field: Nothing & "" gives "", and Trim then strips
            ' leading and trailing spaces.
            Saup = Trim(dataExchange(itemData("dd_saup")) & "")
            Weibgu = Trim(dataExchange(itemData("dd_weibgu")) & "")
            Chart = Trim(dataExchange(itemData("dd_chart")) & "")
            Yuhyung = Trim(dataExchange(itemData("dd_yuhyung")) & "")
            Jinchal = Trim(dataExchange(itemData("dd_jinchal")) & "")
            Ymd = Trim(dataExchange(itemData("dd_ymd")) & "")
            ' No & "" here, so a missing or null dd_dup leaves Dup at 0 rather than producing a
            ' string.
            Dup = dataExchange(itemData("dd_dup"))
            Chojae = Trim(dataExchange(itemData("dd_chojae")) & "")
            Gubun = Trim(dataExchange(itemData("dd_gubun")) & "")
            Code = Trim(dataExchange(itemData("dd_code")) & "")
            Myung = Trim(dataExchange(itemData("dd_myung")) & "")
            Ilto = Trim(dataExchange(itemData("dd_ilto")) & "")
            Haesu = Trim(dataExchange(itemData("dd_haesu")) & "")
            Chongto = Trim(dataExchange(itemData("dd_chongto")) & "")
            Yongbup = Trim(dataExchange(itemData("dd_yongbup")) & "")
            Gupyeo = Trim(dataExchange(itemData("dd_gupyeo")) & "")
            Yewe = Trim(dataExchange(itemData("dd_yewe")) & "")
            Gyobu = Trim(dataExchange(itemData("dd_gyobu")) & "")
            Username = Trim(dataExchange(itemData("dd_username")) & "")
            Basis = Trim(dataExchange(itemData("dd_basis")) & "")
            seCode = Trim(dataExchange(itemData("dd_secode")) & "")
            Chim = Trim(dataExchange(itemData("dd_chim")) & "")
            Hyul1 = Trim(dataExchange(itemData("dd_hyul1")) & "")
            Hyul2 = Trim(dataExchange(itemData("dd_hyul2")) & "")
            Hyul3 = Trim(dataExchange(itemData("dd_hyul3")) & "")
            ' Columns are read out of declaration order (dd_etc4 and dd_etc5 come after the
            ' sequence numbers). This does not affect the result, since each read is independent.
            Etc1 = Trim(dataExchange(itemData("dd_etc1")) & "")
            Etc2 = Trim(dataExchange(itemData("dd_etc2")) & "")
            Etc3 = Trim(dataExchange(itemData("dd_etc3")) & "")
            Chamgo = Trim(dataExchange(itemData("dd_chamgo")) & "")
            hCode = Trim(dataExchange(itemData("dd_hcode")) & "")
            mCode = Trim(dataExchange(itemData("dd_mcode")) & "")
            Seq = dataExchange(itemData("dd_seq"))
            mcSeq = dataExchange(itemData("dd_mcseq"))
            Etc4 = Trim(dataExchange(itemData("dd_etc4")) & "")
            Etc5 = Trim(dataExchange(itemData("dd_etc5")) & "")

        End Sub
        ''' <summary>
        ''' Clears every field, including the ones New never touches, to "", 0, False or Nothing.
        ''' Use it to fully clear a record built from a row.
        ''' </summary>
        Sub Initialize()
            Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Jinchal = "" : Ymd = "" : Dup = 0
            Chojae = "" : Gubun = "" : Code = "" : Myung = "" : Ilto = "" : Haesu = "" : Chongto = ""
            Yongbup = "" : Gupyeo = "" : Yewe = "" : Gyobu = "" : Username = "" : Chamgo = ""
            hCode = "" : mCode = "" : Seq = 0 : mcSeq = 0
            Etc1 = "" : Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = ""
            Basis = "" : seCode = "" : Chim = "" : Hyul1 = "" : Hyul2 = "" : Hyul3 = "" : CellGubun = ""
            SkTabSelected = False
            chojaeName = "" : weibName = "" : yuhyungName = "" : junyongMyung = "" : Tag = ""
            image = Nothing
            ObjectData = Nothing
        End Sub

    End Structure

    ''' <summary>
    ''' Record holding prescription codes, counts, amounts, audit users and dates, and a cheopList
    ''' of hCheopDataListRecord items.
    ''' </summary>
    Structure hCheopDataRecord
        Dim Auto As Integer
        Dim index As Integer
        Dim jrAuto As Integer
        Dim jyAuto As Integer
        Dim Ymd As String
        Dim Saup As String
        Dim Chart As String
        Dim Suname As String
        Dim Weibgu As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim YsCode As String
        Dim aYsCode As String
        Dim jYsCode As String
        Dim sYsCode As String
        Dim bYsCode As String
        Dim Seq As Integer
        Dim bSeq As Integer
        Dim chCode As String
        Dim Gubun As String
        Dim Bunryu1 As String
        Dim Jujung As String
        Dim Myung As String
        Dim Hanja As String
        Dim Chamgo As String
        Dim OrderChamgo As String
        ''' <summary>
        ''' Haesu and Chongto are Integer counts, while CC, Cheop and Kumak are Double and may hold
        ''' fractional values.
        ''' </summary>
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim CC As Double
        Dim Cheop As Double
        Dim Pack As Integer
        Dim Kumak As Double
        Dim ChungGuCode As Boolean
        Dim User As String
        Dim Dc As String
        Dim Status As String
        Dim acceptNO As String
        Dim skCode As String
        Dim skGubun As String
        Dim skName As String
        Dim 탕전유형 As String
        Dim 탕전기관 As String
        Dim 탕전기관기호 As String
        Dim 탕전기관명칭 As String
        Dim 처방방제분류 As String
        Dim 변증코드 As String
        Dim 환자동의여부 As String
        Dim Reason As String
        Dim inUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim acUser As String
        Dim inDate As String
        Dim upDate As String
        Dim dcDate As String
        Dim acDate As String
        Dim notSubmit As String        ' 0.전송 1. 미전송
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim tysCode As String
        ''' <summary>
        ''' Reference to a List that Initialize sets to Nothing. Callers must assign a new List
        ''' before adding items, and copies of the record share one list.
        ''' </summary>
        Dim cheopList As List(Of hCheopDataListRecord)

        ' 개별녹음에 필요데이터 (2023-02-24 추가)
        ' Data 연동용 필드
        Dim birthDay As String
        Dim Sex As String
        Dim Age As String
        Dim Juso As String

        Dim bsCode As String    ' 키보드 매크로 활성화 코드
        Dim daysHerb As Double
        Dim herbsChongto As Integer

        ''' <summary>
        ''' Sets strings to "" and numbers to 0, except Dc, Status and notSubmit, which start as
        ''' "0". A reset record therefore never compares equal to "" on those three fields.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            index = 0
            jrAuto = 0
            jyAuto = 0
            Ymd = ""
            Saup = ""
            Chart = ""
            Suname = ""
            Weibgu = ""
            Yuhyung = ""
            Jinchal = ""
            YsCode = ""
            aYsCode = ""
            jYsCode = ""
            sYsCode = ""
            bYsCode = ""
            Seq = 0
            bSeq = 0
            chCode = ""
            Gubun = ""
            Bunryu1 = ""
            Jujung = ""
            Myung = ""
            Hanja = ""
            Chamgo = ""
            OrderChamgo = "" ' 조제 파트에서 수정한 탕제 명칭이 들어가는 필드(원외처방시 조제비 수령)
            Haesu = 0
            Chongto = 0
            CC = 0
            Cheop = 0
            Pack = 0
            Kumak = 0
            ChungGuCode = False
            User = ""
            ' Starts as "0" rather than "", matching Status and notSubmit below.
            Dc = "0"
            Status = "0"
            acceptNO = ""
            skCode = ""
            skGubun = ""
            skName = ""
            탕전유형 = ""
            탕전기관 = ""
            탕전기관기호 = ""
            탕전기관명칭 = ""
            처방방제분류 = ""
            변증코드 = ""
            환자동의여부 = ""
            Reason = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            acUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            acDate = ""
            notSubmit = "0"
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            tysCode = ""
            ' Drops the list reference instead of clearing the list, so another copy still holding
            ' that list keeps its items.
            cheopList = Nothing

            birthDay = ""
            Sex = ""
            Age = ""
            Juso = ""

            bsCode = ""
            daysHerb = 0
            herbsChongto = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Item record stored in hCheopDataRecord.cheopList. Initialize sets its strings to "" and its
    ''' numbers to 0.
    ''' </summary>
    Structure hCheopDataListRecord
        Dim cdAuto As Integer
        Dim Code As String
        Dim Yakjae As String
        ''' <summary>
        ''' Double, so fractional quantities are kept as entered.
        ''' </summary>
        Dim Volumn As Double
        Dim Danwi As String
        Dim Dup As Integer
        Dim Sungbun As String
        Sub Initialize()
            cdAuto = 0
            Code = ""
            Yakjae = ""
            Volumn = 0
            Danwi = ""
            Dup = 0
            Sungbun = ""
        End Sub
    End Structure

    Partial Structure infectListRecord
        ''' <summary>
        ''' A new infectListRecord holds 0 in Auto and Nothing in every string field until each is
        ''' assigned. Code reading these fields must allow for Nothing as well as empty strings.
        ''' </summary>
        Dim Auto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ymd As String
        Dim Index As String
        Dim infectGubun As String
        Dim infectCode As String
        Dim infectName As String
        Dim Check1 As String
        Dim Check2 As String
        Dim Check3 As String
        Dim Status As String ' 0. regist 1. modify 2. delete
        Dim Suname As String
        Dim Sex As String
        Dim birthDay As String
        Dim Jumin As String
        Dim Piboname As String
        Dim Tel As String
        Dim hpTel As String
        Dim Post As String
        Dim Juso As String
        Dim Bunji As String
        Dim Wekuk As String
        Dim docName As String
        Dim docMeonheo As String
        Dim Yoyangkiho As String
        Dim Dc As String
        Dim inUser As String
        Dim inDate As String
        Dim OGCR As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
    End Structure

#End Region

End Class
