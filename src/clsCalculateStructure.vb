' Declares the value-type records that the calculation code fills and passes around. stSubRecord
' holds five Double amounts and is nested thirty-five times inside stRecord, slRecord holds one
' detail line, and snRecord aggregates an stRecord, arrays of slRecord and skRecord, and one each
' of tongJangRecord, cashRecord, cardRecord, misuRecord and MediSunapRecord, alongside its own
' totals. Every structure except wjRecord has an Initialize method that sets strings to empty (a
' few to "0"), numbers to zero and allocates arrays, and snRecord.Initialize runs Initialize on
' each nested record field, though not on the array elements it allocates. A structure created
' with Dim starts with Nothing in its strings and arrays, so callers run Initialize before reading
' fields or indexing arrays. Assigning one record to another copies every scalar and nested
' structure but only the references of its arrays, so copies share gKumak, bKumak, DetailRecords
' and SpecialtyRecords until one of them is re-initialized.
Partial Public Class clsCalculateStructure
    ''' <summary>
    ''' All seventeen members are Strings: seven header fields followed by the ten numbered slots
    ''' Sn1 to Sn10. Fields declared with Dim inside a Structure are Public, so callers read and
    ''' write them directly without properties.
    ''' </summary>
    Public Structure reSnRecord
        Dim Saup As String
        Dim Weibgu As String
        Dim Jinchal As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Ymd As String
        Dim Dd As String

        ''' <summary>
        ''' Sn1 to Sn10 are separate fields, not an array, so code cannot loop over them by index;
        ''' each slot must be named, and adding an eleventh slot means a new field plus a matching
        ''' assignment in Initialize.
        ''' </summary>
        Dim Sn1 As String
        Dim Sn2 As String
        Dim Sn3 As String
        Dim Sn4 As String
        Dim Sn5 As String
        Dim Sn6 As String
        Dim Sn7 As String
        Dim Sn8 As String
        Dim Sn9 As String
        Dim Sn10 As String
        ''' <summary>
        ''' Sets all seventeen strings to empty. A structure made with Dim or New starts with
        ''' Nothing in each String field, and although VB's = treats Nothing and "" as equal,
        ''' calling a String method such as Length on Nothing throws NullReferenceException. As a
        ''' method of a value type it changes only the variable it is called on; calling it on a
        ''' copy leaves the original untouched.
        ''' </summary>
        Public Sub Initialize()
            Me.Saup = ""
            Me.Weibgu = ""
            Me.Jinchal = ""
            Me.Chart = ""
            Me.Yuhyung = ""
            Me.Ymd = ""
            Me.Dd = ""

            Me.Sn1 = ""
            Me.Sn2 = ""
            Me.Sn3 = ""
            Me.Sn4 = ""
            Me.Sn5 = ""
            Me.Sn6 = ""
            Me.Sn7 = ""
            Me.Sn8 = ""
            Me.Sn9 = ""
            Me.Sn10 = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Five Double amounts that stRecord repeats once per category. Double fields of a structure
    ''' already start at 0, so Initialize only matters for zeroing an instance that has been filled
    ''' before and is being reused.
    ''' </summary>
    Public Structure stSubRecord
        Dim Bon As Double
        Dim Chung As Double
        Dim All100 As Double
        Dim Bigup As Double
        Dim selectKumak As Double
        Public Sub Initialize()
            Bon = 0
            Chung = 0
            All100 = 0
            Bigup = 0
            selectKumak = 0
        End Sub
    End Structure
    ''' <summary>
    ''' Totals for one calculation: thirty-five nested stSubRecord fields, each with the same five
    ''' amounts, followed by scalar totals, two six-slot arrays and several code and rate fields.
    ''' The nested records are stored inline, so copying an stRecord copies all 175 sub-amounts (35
    ''' × 5) by value.
    ''' </summary>
    Public Structure stRecord
        '총금액
        Dim snAuto As Double
        Dim Ymd As String
        Dim sunapGu As String
        ''' <summary>
        ''' Because each nested record lives inside its parent rather than being referenced, an
        ''' assignment such as rec.dietR.Bon = 10 on a variable rec changes rec itself, and a copy
        ''' of rec taken afterwards carries that value along while a copy taken before does not.
        ''' </summary>
        Dim InjuryAmount As stSubRecord
        Dim InpatientAmount1 As stSubRecord
        Dim InpatientAmount2 As stSubRecord
        Dim InpatientAmount As stSubRecord
        Dim dietR As stSubRecord
        Dim toyak1R As stSubRecord
        Dim toyak2R As stSubRecord
        Dim jusa1R As stSubRecord
        Dim jusa2R As stSubRecord
        Dim machiR As stSubRecord
        Dim susulR As stSubRecord
        Dim LabAmount As stSubRecord
        Dim xrayR As stSubRecord
        Dim xraychiryoR As stSubRecord
        Dim jaeryoR As stSubRecord
        Dim ihakR As stSubRecord
        Dim jongR As stSubRecord
        Dim bloodR As stSubRecord
        Dim CtAmount As stSubRecord
        Dim MriAmount As stSubRecord
        Dim PetAmount As stSubRecord
        Dim sonoR As stSubRecord
        Dim boR As stSubRecord
        Dim kitaR As stSubRecord
        Dim hsisulR As stSubRecord
        Dim hmulriR As stSubRecord
        Dim hchupyakR As stSubRecord
        Dim ldrgR As stSubRecord
        Dim belowR As stSubRecord
        Dim certR As stSubRecord
        Dim npR As stSubRecord
        Dim ldrgchongR As stSubRecord
        Dim wdrgR As stSubRecord
        Dim DrgAmount As stSubRecord
        Dim totalR As stSubRecord

        '질병별 보험종류, bon - 본인부담금, chung - 청구금액, all100 - 100% 부담금
        Dim bonIndex As String
        Dim Ilsu As Integer
        '''청구 총금액
        '''낸부 총금액
        Dim Schong As Double
        ''' <summary>
        ''' The amount fields from here down are Double, so sums of fractional values can carry
        ''' binary rounding residue; for example 0.1 + 0.2 gives 0.30000000000000004, which is why
        ''' equality comparisons and display of these totals need rounding.
        ''' </summary>
        Dim ChongKumak As Double
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim bigupKumak As Double
        Dim JangKumak As Double
        Dim jiwonKumak As Double
        Dim allKumak As Double
        Dim AllChongKumak As Double
        Dim AChongKumak As Double
        Dim BChongKumak As Double
        Dim bChungKumak As Double
        '변경3) 임신 교육 Bon 금액, Bigup 금액
        Dim pregKumak As Double ''임신 교육 Bon
        Dim pregBigup As Double ''임신 교육 Bigup
        Dim DaebulKumak As Double
        Dim sangKumak As Double
        Dim drugMargin As Double
        ''' <summary>
        ''' gKumak and bKumak are declared without bounds, so they are Nothing until Initialize runs
        ''' ReDim(5). VB's ReDim takes the upper bound, not the length, giving six elements indexed
        ''' 0 to 5; index 6 throws IndexOutOfRangeException. Arrays are references, so after b = a,
        ''' setting b.gKumak(0) = 5 also makes a.gKumak(0) read 5.
        ''' </summary>
        Dim gKumak() As Double
        Dim bKumak() As Double
        '환산금액 관련
        Dim inCode As String
        Dim inKumak As Double
        Dim gasanYul As Double
        Dim gasanKumak As Double
        Dim gasanKumakChung As Double
        Dim g100 As Double
        Dim b100 As Double
        Dim gSun As Double
        Dim bSun As Double
        Dim gBon As Double
        Dim bBon As Double
        Dim gChung As Double
        Dim BChung As Double
        Dim Etc1 As Double
        Dim Etc2 As Double
        Dim Etc3 As Double
        Dim Etc4 As String
        Dim Etc5 As String
        Dim boBonKumak As Double
        Dim sBonKumak As Double '간판본인부담금 금액(이전 :11%)
        Dim addBigup As Double
        Dim Gongsang As String
        Dim vCode As String
        '''2018.10.04 일 추가 -> 급여 금액 계산
        Dim pChongKumak As Double '''급여 총금액
        Dim pChungKumak As Double '''급여 청구금액
        Dim pBonKumak As Double '''급여 본인부담금
        Dim pBChungKumak As Double '''급여 비급여 청구금액
        ''' <summary>
        ''' Clears every scalar, then calls Initialize on each of the thirty-five nested records
        ''' through Me; that works in place because each is a field of this instance, not a copy.
        ''' Last it gives the two arrays fresh storage.
        ''' </summary>
        Public Sub Initialize()
            Me.snAuto = 0
            Me.Ymd = ""
            Me.sunapGu = ""
            Me.InjuryAmount.Initialize()
            Me.InpatientAmount1.Initialize()
            Me.InpatientAmount2.Initialize()
            Me.InpatientAmount.Initialize()
            Me.dietR.Initialize()
            Me.toyak1R.Initialize()
            Me.toyak2R.Initialize()
            Me.jusa1R.Initialize()
            Me.jusa2R.Initialize()
            Me.machiR.Initialize()
            Me.susulR.Initialize()
            Me.LabAmount.Initialize()
            Me.xrayR.Initialize()
            Me.xraychiryoR.Initialize()
            Me.jaeryoR.Initialize()
            Me.ihakR.Initialize()
            Me.jongR.Initialize()
            Me.bloodR.Initialize()
            Me.CtAmount.Initialize()
            Me.MriAmount.Initialize()
            Me.PetAmount.Initialize()
            Me.sonoR.Initialize()
            Me.boR.Initialize()
            Me.kitaR.Initialize()
            Me.hsisulR.Initialize()
            Me.hmulriR.Initialize()
            Me.hchupyakR.Initialize()
            Me.ldrgR.Initialize()
            Me.belowR.Initialize()
            Me.certR.Initialize()
            Me.npR.Initialize()
            Me.ldrgchongR.Initialize()
            Me.wdrgR.Initialize()
            Me.DrgAmount.Initialize()
            Me.totalR.Initialize()

            Me.bonIndex = ""
            Me.Ilsu = 0
            Me.Schong = 0
            Me.ChongKumak = 0
            Me.bonKumak = 0
            Me.chungKumak = 0
            Me.bigupKumak = 0
            Me.JangKumak = 0
            Me.jiwonKumak = 0
            Me.allKumak = 0
            Me.AllChongKumak = 0
            Me.AChongKumak = 0
            Me.BChongKumak = 0
            Me.bChungKumak = 0
            Me.pregKumak = 0
            Me.pregBigup = 0
            Me.DaebulKumak = 0
            Me.sangKumak = 0
            Me.drugMargin = 0

            ' Setting the array to Nothing and then using ReDim without Preserve gives this
            ' instance a new zeroed array instead of clearing the old one. A copy taken before
            ' this call keeps the old array and its values, so re-initializing one record never
            ' erases another record's amounts.
            Me.gKumak = Nothing
            ReDim Me.gKumak(5)
            Me.bKumak = Nothing
            ReDim Me.bKumak(5)
            Me.inCode = ""
            Me.inKumak = 0
            Me.gasanYul = 0
            Me.gasanKumak = 0
            Me.gasanKumakChung = 0
            Me.g100 = 0
            Me.b100 = 0
            Me.gSun = 0
            Me.bSun = 0
            Me.gBon = 0
            Me.bBon = 0
            Me.gChung = 0
            Me.BChung = 0
            Me.Etc1 = 0
            Me.Etc2 = 0
            Me.Etc3 = 0
            Me.Etc4 = ""
            Me.Etc5 = ""
            Me.boBonKumak = 0
            Me.sBonKumak = 0
            Me.addBigup = 0
            Me.Gongsang = ""
            Me.vCode = ""
            Me.pChongKumak = 0
            Me.pBonKumak = 0
            Me.pChungKumak = 0
            Me.pBChungKumak = 0
        End Sub
    End Structure
    ''' <summary>
    ''' One detail line: codes, quantities, unit prices and the same five kinds of amount that
    ''' stSubRecord holds, here as bonKumak, chungKumak, allKumak, selectKumak and bigupKumak.
    ''' snRecord keeps these lines in its DetailRecords array.
    ''' </summary>
    Public Structure slRecord '처방전 관련 record
        Dim snAuto As Double
        Dim Seq As Integer
        Dim ysCode As String
        Dim yCode As String
        Dim ysMyung As String
        Dim Yakgu As String
        Dim hCode As String
        Dim mCode As String
        Dim Gasan As String
        Dim ysGu As String
        Dim Gu As String
        Dim Wecode As String
        Dim Ilto As Double
        Dim Haesu As Integer
        ''' <summary>
        ''' Ilto is Double while Haesu and Chongto are Integer, so any fractional value stored into
        ''' Chongto is rounded with VB's banker's rounding: 1.5 becomes 2 and 2.5 also becomes 2,
        ''' and the fraction is lost.
        ''' </summary>
        Dim Chongto As Integer
        Dim HospitalUnitPrice As Double
        Dim Danga As Double
        Dim Kumak As Double
        Dim mDanga As Double
        Dim cDanga As Double
        Dim drugMargin As Double
        Dim ohCode As String
        Dim omCode As String
        Dim dpGubun As String
        Dim dpCode As String
        Dim dpYoyangkiho As String
        ''' <summary>
        ''' Dates in this structure (Symd, Eymd, Fymd, Lymd) are Strings, so comparing them is a
        ''' text comparison. It agrees with date order only when both values use the same
        ''' fixed-width, year-first format.
        ''' </summary>
        Dim Symd As String
        Dim Eymd As String
        Dim exCode As String
        Dim addCode As String
        '''2020.02.14일 추가 -> 변경 전, 후 관리 요양기관 기호 
        Dim ehCode As String
        Dim emCode As String


        Dim Bohoon As String
        Dim outMed As String
        Dim notAdd As String
        Dim Chamgo As String
        Dim Gyobu As Integer
        Dim U100 As String
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim allKumak As Double
        Dim selectKumak As Double
        Dim bigupKumak As Double
        ''' <summary>
        ''' Hanbang is a String here and in wjRecord but a Boolean in snRecord. CBool of the empty
        ''' string that Initialize leaves throws InvalidCastException, so converting from this field
        ''' to snRecord.Hanbang needs a default for the empty case.
        ''' </summary>
        Dim Hanbang As String
        Dim bonIndex As String
        Dim Fymd As String
        Dim Lymd As String
        Dim Saup As String
        ''' <summary>
        ''' Sets every field to empty or zero. The element that snRecord.Initialize allocates in
        ''' DetailRecords does not pass through this method, so its strings stay Nothing until
        ''' DetailRecords(i).Initialize() is called. An array element is a variable, so that call
        ''' updates the stored element in place.
        ''' </summary>
        Public Sub Initialize()
            Me.snAuto = 0
            Me.Seq = 0
            Me.ysCode = ""
            Me.yCode = ""
            Me.ysMyung = ""
            Me.Yakgu = ""
            Me.hCode = ""
            Me.mCode = ""
            Me.Gasan = ""
            Me.ysGu = ""
            Me.Gu = ""
            Me.Wecode = ""
            Me.Ilto = 0
            Me.Haesu = 0
            Me.Chongto = 0
            Me.HospitalUnitPrice = 0
            Me.Danga = 0
            Me.Kumak = 0
            Me.mDanga = 0
            Me.cDanga = 0
            Me.drugMargin = 0
            Me.ohCode = ""
            Me.omCode = ""
            Me.dpGubun = ""
            Me.dpCode = ""
            Me.dpYoyangkiho = ""
            Me.Symd = ""
            Me.Eymd = ""
            Me.exCode = ""
            Me.addCode = ""
            '''2020.02.14일 추가 -> 변경 전, 후 관리 요양기관 기호 
            Me.ehCode = ""
            Me.emCode = ""


            Me.Bohoon = ""
            Me.outMed = ""
            Me.notAdd = ""
            Me.Chamgo = ""
            Me.Gyobu = 0
            Me.U100 = ""
            Me.bonKumak = 0
            Me.chungKumak = 0
            Me.allKumak = 0
            Me.selectKumak = 0
            Me.bigupKumak = 0
            Me.Hanbang = ""
            Me.bonIndex = ""
            Me.Fymd = ""
            Me.Lymd = ""
            Me.Saup = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Ledger entry with a Double snAuto, the Double amount inKumak, two Double Etc fields and
    ''' otherwise String fields. snRecord carries one of these as LedgerData and mirrors several of
    ''' its values in its own Tong fields.
    ''' </summary>
    Public Structure tongJangRecord
        Dim snAuto As Double
        Dim Chart As String
        Dim Ymd As String
        Dim inDate As String
        Dim inKumak As Double
        Dim inName As String
        Dim Account As String
        Dim Bank As String
        Dim accName As String
        Dim Etc1 As Double  '이전 통장 계산액
        Dim Etc2 As Double  '사용
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Num1 As String
        Public Sub Initialize()
            Me.snAuto = 0
            Me.Chart = ""
            Me.Ymd = ""
            Me.inDate = ""
            Me.inKumak = 0
            Me.inName = ""
            Me.Account = ""
            Me.Bank = ""
            Me.accName = ""
            Me.Etc1 = 0
            Me.Etc2 = 0
            Me.Etc3 = ""
            Me.Etc4 = ""
            Me.Etc5 = ""
            Me.Num1 = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Cash-side record held by snRecord as cashR. Cash, Kumak, Vat, svcKumak and Number are Double
    ''' and cashType is Integer; everything else, including card data and dates, is a String.
    ''' </summary>
    Public Structure cashRecord
        Dim Gubun As String
        Dim Ymd As String
        Dim Number As Double
        Dim Cancel As String
        Dim sunapGu As String ''외래-'1', 입원-'2', 건강검진-'3'
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Suname As String
        Dim Jumin As String
        Dim Cash As Double
        Dim Okymd As String
        Dim AuthNum As String
        Dim Kumak As Double
        Dim Vat As Double  '20110706 -> 부가세 추가. 
        Dim svcKumak As Double
        Dim cardNO As String
        Dim endTerm As String
        Dim Allot As String
        Dim cardPass As String
        Dim prevAuthNum As String
        Dim prevOkymd As String
        Dim ptCardCd As String
        Dim ptCardNo As String
        Dim Username As String
        Dim Etc1 As String '현금영수증
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim vanGu As String
        Dim Fymd As String
        Dim Lymd As String
        Dim cashYongGubun As String  ''' 현금영수증 발행이 1개 이상일 경우, 어떤걸 기준으로 뿌리려는지에 대한 값.
        Dim spinYn As String  ''' 국세청 자진출력분인지 Flag
        Dim cashType As Integer  ''' 현금영수증 타입(1:현금영수증(소득공제), 2:현금영수증(비영리), 3:지출증빙)
        Dim ResCode As String
        Dim authMsg As String
        Dim authErrorMsg As String
        Dim cancelReason As String ''' 취소사유 -> 승인취소-01, 오류발행-12, 기타-99
        ''' <summary>
        ''' Leaves cashType at 0, a value outside the range listed at its declaration, so an unset
        ''' type can be told apart from a chosen one; every other field becomes empty or zero.
        ''' </summary>
        Public Sub Initialize()
            Me.Gubun = ""
            Me.Ymd = ""
            Me.Number = 0
            Me.Cancel = ""
            Me.sunapGu = ""
            Me.Saup = ""
            Me.Weibgu = ""
            Me.Chart = ""
            Me.Yuhyung = ""
            Me.Jinchal = ""
            Me.Suname = ""
            Me.Jumin = ""
            Me.Cash = 0
            Me.Okymd = ""
            Me.AuthNum = ""
            Me.Kumak = 0
            Me.Vat = 0
            Me.svcKumak = 0
            Me.cardNO = ""
            Me.endTerm = ""
            Me.Allot = ""
            Me.cardPass = ""
            Me.prevAuthNum = ""
            Me.prevOkymd = ""
            Me.ptCardCd = ""
            Me.ptCardNo = ""
            Me.Username = ""
            Me.Etc1 = ""
            Me.Etc2 = ""
            Me.Etc3 = ""
            Me.Etc4 = ""
            Me.Etc5 = ""
            Me.vanGu = ""
            Me.Fymd = ""
            Me.Lymd = ""
            Me.cashYongGubun = ""
            Me.spinYn = ""
            Me.cashType = 0
            Me.ResCode = ""
            Me.authMsg = ""
            Me.authErrorMsg = ""
            Me.cancelReason = ""
        End Sub
    End Structure
    '카드매입에 사용되는 Structure 변수 (2007.08.30)
    Public Structure cardRecord
        ''' <summary>
        ''' Card record held by snRecord as cardR. Only Number, Amount, Vat and svcKumak are
        ''' numeric; Tax and servFee are Strings, so arithmetic on them needs a conversion, and CDbl
        ''' of the empty string that Initialize leaves throws InvalidCastException.
        ''' </summary>
        Dim Ymd As String
        Dim Number As Double
        Dim Cancel As String
        Dim sunapGu As String ''외래-'1', 입원-'2', 건강검진-'3'
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Suname As String
        Dim Amount As Double
        Dim AuthDate As String
        Dim AuthNum As String
        Dim Vat As Double  '20110706 -> 부가세 추가.
        Dim svcKumak As Double
        Dim cardNO As String
        Dim endTerm As String
        Dim Halbu As String
        Dim memberNum As String
        Dim ddCflag As String
        Dim ddcNumber As String
        Dim resMsg As String
        Dim cardNm As String
        Dim Balgub As String
        Dim balgubMyung As String
        Dim Meaib As String
        Dim meaibMyung As String
        Dim Notice As String
        Dim ocbResCode As String
        Dim broadMsg As String
        Dim prevAuthNum As String
        Dim prevOkymd As String
        Dim Username As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim acctType As String
        Dim smCode As String
        Dim custID As String
        Dim Draft As String
        Dim Tax As String
        Dim servFee As String
        Dim track21 As String
        Dim track22 As String
        Dim cardInfo As String
        Dim Msg1 As String
        Dim customName As String
        Dim Msg2 As String
        Dim TrackData As String
        Dim Gift As String
        Dim Junmun As String ''카드 준문양
        Dim Sugi As String ''수기로 카드
        Dim vanGu As String ''밴사 구분
        Public Sub Initialize()
            Me.Ymd = ""
            Me.Number = 0
            Me.Cancel = ""
            Me.sunapGu = ""
            Me.Saup = ""
            Me.Weibgu = ""
            Me.Chart = ""
            Me.Yuhyung = ""
            Me.Jinchal = ""
            Me.Suname = ""
            Me.Amount = 0
            Me.AuthDate = ""
            Me.AuthNum = ""
            Me.Vat = 0
            Me.svcKumak = 0
            Me.cardNO = ""
            Me.endTerm = ""
            Me.Halbu = ""
            Me.memberNum = ""
            Me.ddCflag = ""
            Me.ddcNumber = ""
            Me.resMsg = ""
            Me.cardNm = ""
            Me.Balgub = ""
            Me.balgubMyung = ""
            Me.Meaib = ""
            Me.meaibMyung = ""
            Me.Notice = ""
            Me.ocbResCode = ""
            Me.broadMsg = ""
            Me.prevAuthNum = ""
            Me.prevOkymd = ""
            Me.Username = ""
            Me.Etc1 = ""
            Me.Etc2 = ""
            Me.Etc3 = ""
            Me.Etc4 = ""
            Me.Etc5 = ""
            Me.acctType = ""
            Me.smCode = ""
            Me.custID = ""
            Me.Draft = ""
            Me.Tax = ""
            Me.servFee = ""
            Me.track21 = ""
            Me.track22 = ""
            Me.cardInfo = ""
            Me.Msg1 = ""
            Me.customName = ""
            Me.Msg2 = ""
            Me.TrackData = ""
            Me.Gift = ""
            Me.Junmun = ""
            Me.Sugi = ""
            Me.vanGu = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Record held by snRecord as misuR. It pairs Double serial fields with String dates (snAuto
    ''' with Ymd, prevAuto with prevYmd, jAuto with Jymd) and carries Double amounts alongside text
    ''' fields.
    ''' </summary>
    Public Structure misuRecord
        Dim Chart As String
        Dim snAuto As Double
        Dim Ymd As String
        Dim prevAuto As Double '''''추가 - prevAuto가 0 -> 바로 전날영수증 재발행, 0이 아님 -> 전전날영수증 재발행
        Dim prevYmd As String
        Dim Gubun As String
        Dim misuKumak As Double
        Dim restKumak As Double
        Dim Jymd As String
        Dim jAuto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Suname As String
        Dim Fymd As String
        Dim Lymd As String
        Dim snYmd As String
        Dim EndY As String
        Dim Cash As Double ''''추가 - 20110829
        Dim Card As Double ''''추가 - 20110829
        Dim Cashyong As Double ''''추가 - 20110829
        Dim dcKumak As Double ''''추가 - 20110829
        Dim Tongjang As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Public Sub Initialize()
            Me.Chart = ""
            Me.snAuto = 0
            Me.Ymd = ""
            Me.prevAuto = 0
            Me.prevYmd = ""
            Me.Gubun = ""
            Me.misuKumak = 0
            Me.restKumak = 0
            Me.Jymd = ""
            Me.jAuto = 0
            Me.Saup = ""
            Me.Weibgu = ""
            Me.Yuhyung = ""
            Me.Jinchal = ""
            Me.Suname = ""
            Me.Fymd = ""
            Me.Lymd = ""
            Me.snYmd = ""
            Me.EndY = ""
            Me.Cash = 0
            Me.Card = 0
            Me.Cashyong = 0
            Me.dcKumak = 0
            Me.Tongjang = ""
            Me.Etc1 = ""
            Me.Etc2 = ""
            Me.Etc3 = ""
            Me.Etc4 = ""
            Me.Etc5 = ""
        End Sub
    End Structure
    ''' <summary>
    ''' All eleven fields are Strings, including flag-like ones such as Sanghae and docType, so
    ''' tests against them compare text. snRecord keeps these records in SpecialtyRecords.
    ''' </summary>
    Public Structure skRecord
        Dim skCode As String '코드
        Dim skGubun As String '구분
        Dim skMyung As String '이름
        Dim Kwamok As String '과목
        Dim Symd As String '시작일
        Dim Sanghae As String '상한금액 적용 / 사용 유무
        Dim SpecialCode As String '진료비계산 코드
        Dim Result As String '병원 확인
        Dim Part As String '선택
        Dim docType As String '처방 타입 / 진단설명서 발급 : [I,1,0]
        Dim docMeonheo As String '선택 / 문서번호
        Public Sub Initialize()
            Me.skCode = ""
            Me.skGubun = ""
            Me.skMyung = ""
            Me.Kwamok = ""
            Me.Symd = ""
            Me.Sanghae = ""
            Me.SpecialCode = ""
            Me.Result = ""
            Me.Part = ""
            Me.docType = ""
            Me.docMeonheo = ""
        End Sub
    End Structure
    '안드로이드 : 사업장(Saup), 차트번호(Chart), 승인날짜(ApprovalDate), 승인시간(APRVtime)
    Public Structure MediSunapRecord
        ''' <summary>
        ''' Every field here, amounts and dates included, is a String. APRVamt and DCamt must be
        ''' converted before arithmetic, and after Initialize they are empty, which CDbl rejects
        ''' with InvalidCastException, so a conversion needs a fallback for that case. snAuto is a
        ''' String here but a Double in the other records.
        ''' </summary>
        Dim Saup As String
        Dim Chart As String '차트번호
        Dim snAuto As String
        Dim DeptCd As String  '진료과코드
        Dim DoctorCode As String  '의료인 ID
        Dim ResultCode As String  '병원처방번호
        Dim ApprovalNumber As String  '승인번호
        Dim ApprovalDate As String  '승인날짜
        Dim APRVtime As String  '승인시간
        Dim APRVamt As String  '결제금액
        Dim Halbu As String  '할부개월
        Dim AcquireCd As String  '승인카드사
        Dim DCamt As String  '할인액
        Dim PayID As String  '1)안드로이드 결제ID
        Public Sub Initialize()
            Me.Saup = ""
            Me.Chart = ""
            Me.snAuto = ""
            Me.DeptCd = ""
            Me.DoctorCode = ""
            Me.ResultCode = ""
            Me.ApprovalNumber = ""
            Me.ApprovalDate = ""
            Me.APRVtime = ""
            Me.APRVamt = ""
            Me.Halbu = ""
            Me.AcquireCd = ""
            Me.DCamt = ""
            Me.PayID = ""
        End Sub
    End Structure
    '(복합문서분리용)
    Public Structure snRecord
        ''' <summary>
        ''' Top-level record that Initialize resets as a whole: its own codes and totals, then the
        ''' nested stRecord, the detail and specialty arrays, and one each of the ledger, cash,
        ''' card, misu and MediSunap records.
        ''' </summary>
        Dim jobGubun As Integer
        Dim btnGubun As Integer
        '(2017.12.12) 복합문서 분리 저장 및 조회시 삭제추가
        '기존 : btnGubun As Boolean
        '변경 : btnGubun As Integer, 0-조회전, 1-복합문서분리 저장, 2-복합문서분리 조회
        Dim Saup As String
        Dim Weibgu As String
        Dim Ymd As String
        ''' <summary>
        ''' Number, Auto and jAuto are Double rather than Integer; whole numbers up to 2^53
        ''' (9007199254740992) are held exactly in a Double, so equality tests on these serial
        ''' values are reliable in that range.
        ''' </summary>
        Dim Number As Double
        Dim Chart As String
        Dim Yuhyung As String
        Dim sunapGu As String ''외래-'1', 입원-'2', 건강검진-'3'
        Dim magamGu As String
        Dim Jinchal As String
        Dim Cash As Double
        Dim Card As Double
        Dim misuKumak As Double '''당일 발생한 미수금
        Dim MisuSayu As String
        Dim dcKumak As Double '추가(20070717)
        Dim DcSayu As String  '추가(20070731)
        Dim Hbymd As String
        Dim hbKumak As Double
        Dim hbSayu As String
        ''' <summary>
        ''' Fymd, Lymd and the other date fields of this record are Strings, so ordering between
        ''' them is textual and matches date order only for equal-width, year-first values.
        ''' </summary>
        Dim Fymd As String
        Dim Lymd As String
        Dim wonSunapKumak As Double
        Dim MisuTot As Double
        Dim Time As String
        Dim ChongKumak As Double
        Dim chungKumak As Double
        Dim boninKumak As Double
        Dim bigupKumak As Double
        Dim memoMent As String
        Dim Username As String
        Dim CashYongKumak As Double
        ''' <summary>
        ''' cashYongGubun is a String here and in cashRecord, while cashRecord also keeps an Integer
        ''' cashType. Moving a value between them needs a conversion, and after Initialize the
        ''' String is empty while the Integer is 0.
        ''' </summary>
        Dim cashYongGubun As String '' 현금영수증 구분 : 0-미사용, 1-소득공제, 2-지출증빙
        Dim sinbunNum As String ''신분번호 주민번호 010-0000-0000
        Dim cashYongNum As String ''현금영수증
        Dim JangKumak As Double ''' 장기요양금액
        Dim DaebulKumak As Double ''대불금액
        Dim sanghanKumak As Double ''상한 초과금액
        Dim All100 As Double  '100% 본인부담금
        Dim Chong As Double ''' 청구금액
        Dim BChung As Double ''' 비급여 청구금액
        Dim AChong As Double
        Dim BChong As Double
        Dim Auto As Double '복합문서분리용
        Dim Jymd As String '복합문서분리용
        Dim jAuto As Double '복합문서분리용
        Dim Chamgo As String '복합문서분리용
        ''' <summary>
        ''' The prev fields from here to prevHb mirror amount fields above under a prev prefix.
        ''' Initialize zeroes them together with the current amounts, so no earlier value survives a
        ''' reset.
        ''' </summary>
        Dim prevChong As Double  '변경총진료비
        Dim prevChung As Double  '변경보험자부담금
        Dim PrevBon As Double  '변경본인부담금
        Dim prevBigup As Double  '변경비급여
        Dim prevJang As Double ''변경장기요양
        Dim prevDaebul As Double ''변경대불금액
        Dim prevSang As Double  '변경상한금액
        Dim prevAll100 As Double '변경 100%(20070521)
        Dim prevAllChong As Double '변경 총청구금액(20070521)
        Dim prevBChung As Double '전체 비급여금액(20070521)
        Dim prevAChong As Double '최종청구금액(20070517)
        Dim prevBChong As Double '본인부담금(20100608)
        Dim prevCash As Double   '기존 현금(변경 누적금액)
        Dim prevCashYong As Double '기존 현금영수증(변경 누적금액)
        Dim prevCard As Double   '기존 카드(변경 누적금액)
        Dim prevDc As Double '기존 DC(변경 누적금액)
        Dim prevMisu As Double '기존 미수금(변경 누적금액)
        Dim prevHb As Double '기존 Hb(변경 누적금액)
        Dim Suname As String
        Dim Gonghyu As String
        Dim Kwamok As String
        Dim drgCode As String
        Dim bsCode As String
        Dim Jongbl As String
        Dim Pymd As String
        Dim saupNO As String
        Dim Sangho As String
        Dim Daepyo As String
        Dim Juso As String
        Dim tongYn As String
        Dim Tongjang As String

        ''' <summary>
        ''' kiCash through kiMisu repeat the same six payment names as prevCash through prevHb,
        ''' giving a third set of those amounts, all Double and all zeroed by Initialize.
        ''' </summary>
        Dim kiCash As Double
        Dim kiCashYong As Double
        Dim kiCard As Double
        Dim kiDc As Double
        Dim kiHb As Double
        Dim kiMisu As Double

        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String

        Dim drugMargin As Double
        Dim Schong As Double

        Dim notNapbu As Double '''''''''완납금액
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String
        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String
        Dim MediSunapBool As String ''' 외래-의료진단, 입원-입원환자
        Dim etcKumak1 As Double ''' 질병 수가 제차감
        Dim etcKumak2 As Double ''' 처방전료 제차감
        Dim etcKumak3 As Double ''' 장기입원 조정금액
        Dim etcKumak4 As Double ''' 선별 급여
        Dim etcKumak5 As Double ''' 영유아
        Dim Num1 As String ''' 외래-16일 이후, 입원-15일 이후
        Dim Num2 As String ''' 처방료 제차감 여부용 플레그 - 2020.02.27 추가

        ''' <summary>
        ''' Str is an stRecord stored inline, so each snRecord carries its own copy of the 175
        ''' sub-amounts and totals. The gKumak and bKumak arrays inside it are still shared with any
        ''' copy of this snRecord made before it is re-initialized.
        ''' </summary>
        Dim Str As stRecord
        ''' <summary>
        ''' DetailRecords and SpecialtyRecords are Nothing until Initialize, which leaves each with
        ''' exactly one element at index 0. UBound is then 0 both when no row has been stored and
        ''' when one row has, so the bound alone cannot tell those cases apart.
        ''' </summary>
        Dim DetailRecords() As slRecord
        Dim LedgerData As tongJangRecord
        Dim cashR As cashRecord
        Dim cardR As cardRecord
        Dim misuR As misuRecord
        Dim SpecialtyRecords() As skRecord

        Dim MediSunapR As MediSunapRecord
        Dim sBonKumak As Double '''간판본인부담금
        Dim Ilsu As Integer ''' 일수
        Dim toyakIlsu As Integer '''약제 일수
        Dim Duty As String ''' 보험자 코드
        Dim gongKumak As Double ''공단부담금
        Dim vatKumak As Double
        Dim jiwonKumak As Double
        Dim pregKumak As Double '''''''임심 교육
        Dim pregBigup As Double ''''''''임신 교육 비급여
        '''''''임산부 및 미숙아 비급여 총 금액(2009.06.07 추가)
        Dim bBonKumak As Double
        Dim addBigup As Double
        Dim Gongsang As String
        Dim vCode As String
        Dim yType As String '관리번호 : 급여/비급여(0)-EDI청구, 비급여(1)-영수증
        Dim snKumak As Double '''''추가 - 20110829
        Dim kiTotal As Double '''''추가 - 20110829
        Dim kwaMyung As String '20190304 외래-주과목명
        Dim Hanbang As Boolean '''''추가 - 20110919
        Dim cashAuth As Integer ''''추가 - 20111006
        Dim cardAuth As Boolean ''''추가 - 20111006
        Dim napbuChecked As Boolean ''''추가 - 20111017
        Dim submitChecked As Boolean ''''추가 - 20111111
        ''' <summary>
        ''' The six Exist flags are Booleans that Initialize sets to False, so any read before
        ''' something sets them sees False.
        ''' </summary>
        Dim stExist As Boolean
        Dim slExist As Boolean
        Dim tjExist As Boolean
        Dim cashExist As Boolean
        Dim cardExist As Boolean
        Dim misuExist As Boolean
        Dim spinYn As String ''''추가 - 국세청 자진출력분 확인용 - 20130806
        Dim bankInDate As String
        Dim bankInName As String
        Dim itGubun As String
        Dim rePrint As Boolean ''''추가 - 재발행 여부 check - 20150811
        Dim calculateTrue As Boolean ''''추가 - 계산 성공 여부 Flag - 20161027
        Dim notSave As Boolean '''''추가 - 20110903
        Dim notPrint As Boolean ''''추가 - 20180627
        Dim mainKwamok As Boolean ''''추가 - 20160518
        Dim prevExist As Boolean ''''추가 - 20181213
        Dim Switch13 As String '''''추가 - 20181219
        Dim skCode As String
        Dim skCode2 As String
        Dim skKwamok As String
        Dim restKumak As Double
        Dim nhicVCode As String ''''추가 - 20190626
        Dim dataIndex As String '''''''추가 - 20200514 -> dataIndex 0-> 비대면포함데이터, dataIndex 1 -> 비대면제외데이터
        Dim notPayKumak As Double ''''추가 - 20200713 -> 미보상금액
        Dim cardManual As String '-> '''''추가 - 20200519 -> 카드 수기 사용여부
        Dim advanceMinusKumak As Double ''''추가 - 20200803 -> 가수금, 정산금액
        ''' <summary>
        ''' The Tong fields hold ledger values as Strings, TongKumak included, while LedgerData
        ''' keeps its amount as the Double inKumak. Moving a value either way needs a conversion,
        ''' and an empty TongKumak, as Initialize leaves it, cannot be converted by CDbl.
        ''' </summary>
        Dim TongJangNum As String
        Dim TongInname As String '''''추가 : 20201102 ->통장입금명
        Dim TongInymd As String '''''추가 : 20201102 -> 통장입금일자
        Dim TongBank As String
        Dim TongAccount As String
        Dim TongAcctName As String
        Dim TongKumak As String
        ''' <summary>
        ''' AuthMsg is a Boolean here while cashRecord.authMsg is a String. VB names ignore case, so
        ''' the two fields share a name and differ only in their owning record and type.
        ''' </summary>
        Dim AuthMsg As Boolean
        Dim AuthPrint As Boolean
        Dim ComputerName As String
        Dim Symd As String
        Dim Eymd As String
        Dim Ending As String ''''추가 : 20210119 -> 숙박비, 일방대불 관련되어 체크 2021년 2월 11일 까지
        Dim exemptKumak As Double '''''추가 : 20210122 -> 면제진료비 총금액
        Dim coronaIndex As String '''추가 : 20210620 -> 코로나검사비 포함 index
        Dim prevMagamGu As String
        ''' <summary>
        ''' Resets the record in declaration order. Four Strings start at "0" rather than empty
        ''' (dataIndex, cardManual, Ending and coronaIndex), so a check such as cardManual = "0" is
        ''' already True on a fresh record, while the same check on any other String field is False.
        ''' </summary>
        Public Sub Initialize()
            '수납 정보 초기화
            Me.jobGubun = 0
            Me.btnGubun = 0
            Me.Saup = ""
            Me.Weibgu = ""
            Me.Ymd = ""
            Me.Number = 0
            Me.Chart = ""
            Me.Yuhyung = ""
            Me.sunapGu = ""
            Me.magamGu = ""
            Me.Jinchal = ""
            Me.Cash = 0
            Me.Card = 0
            Me.misuKumak = 0
            Me.MisuSayu = ""
            Me.dcKumak = 0 '추가(20070717)
            Me.DcSayu = "" '추가(20070731)
            Me.Hbymd = "" '추가(20070731)
            Me.hbKumak = 0 '추가(20070717)
            Me.hbSayu = ""   '추가(20070731)
            Me.Fymd = ""
            Me.Lymd = ""
            Me.wonSunapKumak = 0
            Me.MisuTot = 0
            Me.Time = ""
            Me.ChongKumak = 0
            Me.chungKumak = 0
            Me.boninKumak = 0
            Me.bigupKumak = 0
            Me.memoMent = ""
            Me.Username = ""
            Me.CashYongKumak = 0
            Me.cashYongGubun = ""
            Me.sinbunNum = ""
            Me.cashYongNum = ""
            Me.JangKumak = 0
            Me.DaebulKumak = 0
            Me.sanghanKumak = 0
            Me.All100 = 0
            Me.Chong = 0
            Me.BChung = 0
            Me.AChong = 0
            Me.BChong = 0
            Me.Auto = 0
            Me.Jymd = ""
            Me.jAuto = 0
            Me.Chamgo = ""
            Me.prevChong = 0
            Me.prevChung = 0
            Me.PrevBon = 0
            Me.prevBigup = 0
            Me.prevJang = 0
            Me.prevDaebul = 0
            Me.prevSang = 0 '20070506
            Me.prevAll100 = 0 '20070507
            Me.prevAllChong = 0
            Me.prevBChung = 0
            Me.prevAChong = 0
            Me.prevBChong = 0
            Me.prevCash = 0 '기존 현금(변경 누적금액)
            Me.prevCashYong = 0 '기존 현금영수증(변경 누적금액)
            Me.prevCard = 0
            Me.prevDc = 0
            Me.prevMisu = 0
            Me.prevHb = 0
            Me.Suname = ""
            Me.Gonghyu = ""
            Me.Kwamok = ""
            Me.drgCode = ""
            Me.bsCode = ""
            Me.Jongbl = ""
            Me.Pymd = ""
            Me.saupNO = ""
            Me.Sangho = ""
            Me.Daepyo = ""
            Me.Juso = ""
            Me.tongYn = ""
            Me.Tongjang = ""
            Me.kiCash = 0
            Me.kiCashYong = 0
            Me.kiCard = 0
            Me.kiDc = 0
            Me.kiHb = 0
            Me.kiMisu = 0
            Me.Etc1 = ""
            Me.Etc2 = ""
            Me.Etc3 = ""
            Me.Etc4 = ""
            Me.Etc5 = ""
            Me.drugMargin = 0
            Me.Schong = 0
            Me.notNapbu = 0
            Me.Etc6 = ""
            Me.Etc7 = ""
            Me.Etc8 = ""
            Me.Etc9 = ""
            Me.Etc10 = "" '20070721 추가 : 시범사업
            Me.Etc11 = ""
            Me.Etc12 = ""
            Me.Etc13 = ""
            Me.Etc14 = ""
            Me.MediSunapBool = ""
            Me.etcKumak1 = 0 ''질병수가
            Me.etcKumak2 = 0 ''처방전료
            Me.etcKumak3 = 0 ''장기입원 조정금액
            Me.etcKumak4 = 0 ''급여, 비급여
            Me.etcKumak5 = 0 ''영유아구분
            Me.Num1 = ""
            Me.Num2 = ""

            'Structure 사용 변수 초기화
            Me.Str.Initialize()

            ' Because the array is set to Nothing first, ReDim Preserve has nothing to keep and
            ' acts like a plain ReDim, creating a one-element array. That element is a default
            ' slRecord whose strings are Nothing, since slRecord.Initialize is not called on it
            ' here.
            Me.DetailRecords = Nothing
            ReDim Preserve Me.DetailRecords(0)
            ' LedgerData, cashR, cardR, misuR and MediSunapR are fields of Me, so each Initialize
            ' call here resets the nested value inside this record rather than a temporary copy.
            Me.LedgerData.Initialize()
            Me.cashR.Initialize()
            Me.cardR.Initialize()
            Me.misuR.Initialize()
            Me.MediSunapR.Initialize()
            ' Same pattern for SpecialtyRecords: one default skRecord at index 0 whose eleven
            ' String fields stay Nothing until its own Initialize is called.
            Me.SpecialtyRecords = Nothing
            ReDim Preserve Me.SpecialtyRecords(0)
            Me.sBonKumak = 0
            Me.Ilsu = 0
            Me.toyakIlsu = 0
            Me.Duty = ""
            Me.gongKumak = 0
            Me.vatKumak = 0
            Me.jiwonKumak = 0
            Me.pregKumak = 0
            Me.pregBigup = 0
            Me.bBonKumak = 0
            Me.addBigup = 0
            Me.Gongsang = ""
            Me.vCode = ""
            Me.yType = ""
            Me.snKumak = 0 '''''추가 - 20110829
            Me.kiTotal = 0 '''''추가 - 20110829
            Me.kwaMyung = "" '''''추가 - 20190304
            Me.Hanbang = False '''''추가 - 20110919
            Me.cashAuth = 0 '''''추가 - 20111006
            Me.cardAuth = False '''''추가 - 20111006
            Me.napbuChecked = False '''''추가 - 20111017
            Me.submitChecked = False '''''추가 - 20111111
            Me.stExist = False
            Me.slExist = False
            Me.tjExist = False
            Me.cashExist = False
            Me.cardExist = False
            Me.misuExist = False
            Me.spinYn = "" '''''추가 - 20130806
            Me.bankInDate = ""
            Me.bankInName = ""
            Me.itGubun = ""
            Me.rePrint = False '''''추가 - 20150811 - 재발행 여부 체크
            Me.calculateTrue = False '''''추가 - 20161027
            Me.notSave = False '''''추가 - 20110903
            Me.notPrint = False '''''추가 - 20180627
            Me.mainKwamok = False '''''추가 - 20160518
            Me.prevExist = False '''''추가 - 20181213
            Me.Switch13 = "" '''''추가 - 20181219
            Me.skCode = ""
            Me.skCode2 = ""
            Me.skKwamok = ""
            Me.restKumak = 0
            Me.nhicVCode = "" '''추가 - 20190626
            Me.dataIndex = "0" '''추가 - 20200514
            Me.notPayKumak = 0 '''''추가 - 20200713
            Me.cardManual = "0" '''추가 - 20200519
            Me.advanceMinusKumak = 0 '''추가 - 20200813
            Me.TongJangNum = "" '''추가 - 20201102
            Me.TongInname = "" '''추가 - 20201102
            Me.TongInymd = "" '''추가 - 20201102
            Me.TongBank = "" '''추가 - 20201102
            Me.TongAccount = "" '''추가 - 20201102
            Me.TongAcctName = "" '''추가 - 20201102
            Me.TongKumak = "" '''추가 - 20201102
            Me.AuthMsg = False
            Me.AuthPrint = False
            Me.ComputerName = "" ''' 추가 - 20201201 -> accessDB 연결
            Me.Symd = ""
            Me.Eymd = ""
            Me.Ending = "0"
            Me.exemptKumak = 0 '''''추가 : 20210122 -> 면제진료비 총금액
            Me.coronaIndex = "0" '''추가 : 20210620 -> 코로나검사비 포함 index
            Me.prevMagamGu = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Flat record of String fields plus the Double keys wjAuto and bhAuto and the Integer Ptseq.
    ''' Its twenty-five numbered slots Wj1 to Wj25, like Sn1 to Sn10 in reSnRecord, are separate
    ''' fields and must be addressed by name.
    ''' </summary>
    Public Structure wjtRecord
        Dim wjAuto As Double
        Dim bhAuto As Double
        Dim Chart As String
        Dim Yuhyung As String
        Dim SaupKiho As String
        Dim Saupmyung As String
        Dim Suname As String
        Dim cSuname As String
        Dim Jumin As String
        Dim Tel As String
        Dim Post As String
        Dim Bunji As String
        Dim Gonjeno As String
        Dim Fymd As String
        Dim Lymd As String
        Dim Jinchal As String
        Dim Xray As String
        Dim IbDc As String
        Dim WeDc As String
        Dim Mansung As String
        Dim Kwamok As String
        Dim Chamgo As String
        Dim Rtf As String
        Dim Chymd As String
        Dim Piboname As String
        Dim Pibojumin As String
        Dim Kwange As String
        Dim Jongbl As String
        Dim Jungno As String
        Dim Upchemyung As String
        Dim Sungkiho As String
        Dim Sagoymd As String
        Dim Okymd As String
        Dim Email As String
        Dim SisulKiho As String
        Dim BirthDay As String
        Dim BigupDc As String
        Dim Um As String
        Dim Black As String
        Dim Memo As String
        Dim Wekuk As String
        '''''에러시 날짜 관리
        Dim Wj1 As String
        Dim Wj2 As String
        Dim Wj3 As String
        Dim Wj4 As String
        Dim Wj5 As String
        Dim Wj6 As String
        Dim Wj7 As String
        Dim Wj8 As String
        Dim Wj9 As String
        Dim Wj10 As String
        Dim Wj11 As String
        Dim Wj12 As String
        Dim Wj13 As String
        Dim Wj14 As String
        Dim Wj15 As String
        Dim Wj16 As String
        Dim Wj17 As String
        Dim Wj18 As String
        Dim Wj19 As String
        Dim Wj20 As String
        Dim Wj21 As String
        Dim Wj22 As String
        Dim Wj23 As String
        Dim Wj24 As String
        Dim Wj25 As String

        Dim Etc11 As String
        Dim Username As String
        Dim Ptseq As Integer
        Dim wjEncType As String
        Dim Sex As String
        Dim acceptNO As String
        Dim vouchNO As String
        Dim bhEncType As String
        Dim hpTel As String '추가(20070725)
        Dim bohunIndex As String
        Dim bohunNO As String ''''추가 - 20130920
        Dim jangBunryu As String '''''추가 - 20131021
        Dim juso As String '''''추가 - 20150320
        Dim bhEtc1 As String ''''추가 - 20150320
        Dim jaboKiho As String
        Dim patientIndex As String '''''추가 - 20200318

        ''' <summary>
        ''' Sets every String to empty and the three numeric fields (wjAuto, bhAuto, Ptseq) to zero,
        ''' so a fresh record can have String methods called on its fields without a Nothing check.
        ''' </summary>
        Public Sub Initialize()
            Me.wjAuto = 0
            Me.bhAuto = 0
            Me.Chart = ""
            Me.Yuhyung = ""
            Me.SaupKiho = ""
            Me.Saupmyung = ""
            Me.Suname = ""
            Me.cSuname = ""
            Me.Jumin = ""
            Me.Tel = ""
            Me.Post = ""
            Me.Bunji = ""
            Me.Gonjeno = ""
            Me.Fymd = ""
            Me.Lymd = ""
            Me.Jinchal = ""
            Me.Xray = ""
            Me.IbDc = ""
            Me.WeDc = ""
            Me.Mansung = ""
            Me.Kwamok = ""
            Me.Chamgo = ""
            Me.Rtf = ""
            Me.Chymd = ""
            Me.Piboname = ""
            Me.Pibojumin = ""
            Me.Kwange = ""
            Me.Jongbl = ""
            Me.Jungno = ""
            Me.Upchemyung = ""
            Me.Sungkiho = ""
            Me.Sagoymd = ""
            Me.Okymd = ""
            Me.Email = ""
            Me.SisulKiho = ""
            Me.BirthDay = ""
            Me.BigupDc = ""
            Me.Um = ""
            Me.Black = ""
            Me.Memo = ""
            Me.Wekuk = ""
            Me.Wj1 = ""
            Me.Wj2 = ""
            Me.Wj3 = ""
            Me.Wj4 = ""
            Me.Wj5 = ""
            Me.Wj6 = ""
            Me.Wj7 = ""
            Me.Wj8 = ""
            Me.Wj9 = ""
            Me.Wj10 = ""
            Me.Wj11 = ""
            Me.Wj12 = ""
            Me.Wj13 = ""
            Me.Wj14 = ""
            Me.Wj15 = ""
            Me.Wj16 = ""
            Me.Wj17 = ""
            Me.Wj18 = ""
            Me.Wj19 = ""
            Me.Wj20 = ""
            Me.Wj21 = ""
            Me.Wj22 = ""
            Me.Wj23 = ""
            Me.Wj24 = ""
            Me.Wj25 = ""
            Me.Etc11 = ""
            Me.Username = ""
            Me.Ptseq = 0
            Me.wjEncType = ""
            Me.Sex = ""
            Me.acceptNO = ""
            Me.vouchNO = ""
            Me.bhEncType = ""
            Me.hpTel = "" '추가(20070725)
            Me.bohunIndex = ""
            Me.bohunNO = "" '''''추가 - 20130920
            Me.jangBunryu = "" '''''추가 - 20131021
            Me.juso = "" '''''추가 - 20150320
            Me.bhEtc1 = ""
            Me.jaboKiho = ""
            Me.patientIndex = "" '''''추가 - 20200318
        End Sub
    End Structure
    Partial Public Structure wjRecord
        ''' <summary>
        ''' This declaration gives wjRecord no Initialize, so a new instance keeps Nothing in its
        ''' String fields and 0 in Auto and ptSeq until they are assigned. VB's = treats Nothing as
        ''' equal to "", but calling Length, Trim() or Substring on such a field throws
        ''' NullReferenceException.
        ''' </summary>
        Dim Auto As Double
        Dim Chart As String
        Dim Suname As String
        Dim cSuname As String
        Dim Jumin As String
        Dim Tel As String
        Dim Post As String
        Dim Bunji As String
        Dim Gongje As String
        Dim Fymd As String
        Dim Lymd As String
        Dim Chamgo As String
        Dim Rtf As String
        Dim Kwamok As String
        Dim Jinchal As String
        Dim pDoctor As String
        Dim Xray As String
        Dim ibDC As String
        Dim weDC As String
        Dim Mansung As String
        Dim USERNAME As String
        '''20090202 추가-> 수진자 휴대폰 번호
        Dim hpTel As String
        ''화자 E-Mail
        Dim Email As String

        '20100227에 추가
        Dim Hanbang As String
        Dim MiscText1 As String
        Dim MiscText2 As String
        Dim MiscText3 As String

        '20100604 추가
        Dim Um As String
        Dim Black As String
        Dim Memo As String
        Dim Wekuk As String '외국인 추가 - 20120229
        Dim birthDay As String '생년월일 추가 - 20130215
        Dim MiscText4 As String '''구)나이 => 찾기 사람때문에 3번째 항목
        Dim MiscText5 As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim ptSeq As Integer '환자 순번 사용 - 20130215
        Dim Juso As String '20151210일 추가
        Dim Etc9 As String
        Dim Etc10 As String ''' ic : 입원, oc : 외래 - 20130807
        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String
        Dim Etc15 As String ''''외래고객전화번호
        Dim encType As String '''환자 타입 추가 - 20170413
        Dim Sex As String '''''''''2017.01.03 임신/산부인과 질병군 추가
        Dim bigupChk As String
        Dim Marry As String
        Dim motherJumin As String
        Dim motherName As String
        Dim Pregnant As String
        Dim HpNo As String
        Dim MediHomeNoSend As String
        Dim Etc20 As String
        Dim Etc21 As String
        Dim Etc22 As String
        Dim Etc23 As String
        Dim Etc24 As String
        Dim Etc25 As String
        Dim patientIndex As String  ''' 연동 환자인지 index 반환
    End Structure
End Class
