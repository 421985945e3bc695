' Declares the value-type records the calculation class passes around, each with its own
' Initialize reset. giRecord holds one entry's many fields. The gcRecord, geRecord, gnRecord,
' gsRecord and gyRecord detail records repeat giRecord's leading Week, Section, Saup, Weibgu,
' Chart, Yuhyung, ackGubun and Inymd fields. gtRecord keeps summed counts and amounts, and the
' smaller records cover chasu rows, attached files, batches and code lists. A Structure cannot
' declare its own parameterless constructor, so a fresh value holds Nothing in every string, and
' Initialize is how each record reaches "" strings and zero numbers, with a few fields set to the
' text "0". chasuRecord.dataReadFromDr loads one DataRow, while chasuRecord and simsaBatchRecord
' own arrays of other records that their Initialize rebuilds.
Option Strict Off
Option Explicit On

Partial Public Class clsCalculateStructure

    Partial Public Structure giRecord

        ''' <summary>
        ''' Resets each field it assigns: strings to "" (with the few "0" exceptions further down),
        ''' numbers to 0. Before this runs, a declared giRecord holds Nothing strings, so instance
        ''' calls such as .Length or .Substring on them throw NullReferenceException, while VB
        ''' string functions and = "" comparisons treat Nothing as empty.
        ''' </summary>
        Public Sub Initialize()
            Week = ""
            Section = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            ackGubun = ""
            Inymd = ""
            ' Dup is reset to a number, not text; it is one of the numeric fields mixed among the
            ' strings, all of which get 0.
            Dup = 0
            Jy = ""          '자격구분
            yulAek = ""       '율액
            Sutak = ""
            Saupkiho = ""
            Jungno = ""      '개인번호
            Piboname = ""    '피보험자명
            Suname = ""      '수진자명
            Jumin = ""       '주민번호
            machiNo = ""      '마취번호
            Ilsu = 0
            Kigan = 0
            Naewonil = ""
            Subtotal1 = 0
            Subtotal2 = 0
            Gasanyul = 0
            Gasankum = 0
            Chong = 0
            CopayAmount = 0
            Chung = 0
            Gongsangchk = ""   '공상자기준
            choHaesu = 0     '초진해수
            choSimHaesu = 0  '초일심초진해수
            jaeHaesu = 0     '재진해수
            jaeSimHaesu = 0  '재진해수
            balhangHaesu = 0 '발한해수
            ctChong = 0       '시/컴총금
            mriChong = 0      '자기공명총금
            Jongbl = ""
            Jangkikum = 0    '장기요양
            Daebulkum = 0    '대불금
            machiName = ""     '대표자명
            machiJumin = ""   '대표자주민번호
            Ibymd = ""        '내원일
            Chymd = ""        '차수내원일
            Teymd = ""        '퇴원일
            chojinTime = ""          '초진시간
            teTime = ""              '퇴실시간
            Gongjechk = ""
            Gongjeno = ""
            Ilyun = ""        '본인일련번호
            beforeIlyun = ""  '진료전 본인일련번호
            Chunggu = ""     '청구여부
            simsaChasu = ""  '심사차수
            Jupsuno = ""      '접수번호
            nextIlyun = ""    '후진료시 연결일련번호 
            Sayu = ""        '문제발생사유
            ' After reset Style is "", which matches none of the listed input forms, so a test
            ' such as Style = "0" is False for a freshly reset record.
            Style = ""    '입력형태(0-일반 1-코드단독  2-쿠텐)
            jinchalHaesu = 0 '처치및수술
            jinChongkum = 0  '진찰총금액
            chaChungkum = 0 '차청구금액
            okChk = ""      '작성완료체크
            Username = ""      '작성자Id
            chongKumak = 0   '총정구금액
            bChung = 0        '총 본인부담금         
            bChong = 0        '총 지원금          
            aChong = 0        '총 청구금액  

            ' Colons put several independent assignments on one line; each writes only its own
            ' ExtraField, so their order here has no effect.
            ExtraField1 = "" : ExtraField2 = "" : ExtraField3 = "" : ExtraField4 = "" : ExtraField5 = ""
            ExtraField6 = "" : ExtraField7 = "" : ExtraField8 = "" : ExtraField9 = "" : ExtraField10 = ""

            Jiwon = 0
            disChoSimHaesu = 0  '초진해수
            disJaeSimHaesu = 0  '재진해수
            disJinchalHaesu = 0 '처치및수술
            disJinChongkum = 0  '진찰총금액
            sChong = 0        '세액총금액
            drugMargin = 0   '약제비총금액
            achongKumak = 0   '심사후 청구금액
            bhbonKumak = 0     '공단부담금 
            acceptNO = ""      '요양비 접수번호
            vouchNO = ""       '요양비 전표번호 
            jaboKiho = ""     '자보접수기호  
            pChongKumak = 0   '자보용 총정구금액
            pBonKumak = 0   '자보용 총본인부담금
            pChungKumak = 0   '자보용 청구금액  
            pbChungKumak = 0   '자보+감액청구금액
            wfIbymd = ""           '작업내원일
            ExtraField11 = "" : ExtraField12 = "" : ExtraField13 = "" : ExtraField14 = "" : ExtraField15 = ""
            FIbymd = ""        '최초내원일
            sjGubun = ""      '실화구분 
            bohunKumak = 0   ' 대체금액
            Bohun = "" : bohunNO = ""
            drgCode = "" : drgSebu = ""
            prevJupsuNO = "" : hChongKumak = 0
            ' gajungIndex starts as the text "0", not "", so a check for an empty index will not
            ' match a freshly reset record; encType on the same line does start empty.
            encType = "" : gajungIndex = "0"
            drgKumak = 0 : dchongKumak = 0
            ' ExtraField16 to ExtraField20 start as the text "0". ExtraField1 to ExtraField15 and
            ' ExtraField21 to ExtraField30 start as "".
            ExtraField16 = "0" : ExtraField17 = "0" : ExtraField18 = "0" : ExtraField19 = "0" : ExtraField20 = "0"
            itVcode = ""
            ChungguNO = ""     '청구번호
            Ym = ""            '해당년월
            dbGFile = ""       'db파일구분
            dbGubun = ""
            Gyungro = ""
            Result = ""        '진료결과               
            gdbName = ""       '수진자 DB성명 
            samVersion = "" '이전버전
            birthDay = ""     '생년월일 
            Sex = ""          '성별 
            ' Age is a string here but an Integer in checkSubjectListRecord; under Option Strict
            ' Off a move between them converts implicitly, and an empty or non-numeric Age raises
            ' InvalidCastException.
            Age = ""          '나이
            Jinchal = ""      '진찰료산정방법 
            jinchalName = ""  '진찰료산정방법명칭  
            Category = ""     '구분 
            itSanghae = ""    '상해내역 
            ExtraField21 = "" : ExtraField22 = "" : ExtraField23 = "" : ExtraField24 = "" : ExtraField25 = "" : ExtraField26 = "" : ExtraField27 = "" : ExtraField28 = "" : ExtraField29 = "" : ExtraField30 = ""
            ' lastRoom and itJabo close the reset as the text "0", like gajungIndex and
            ' ExtraField16 to ExtraField20, rather than "".
            lastRoom = "0" : itJabo = "0"
        End Sub

    End Structure

    ''' <summary>
    ''' Holds totals only, with no Chart or patient fields. Its counts and amounts form five
    ''' parallel groups, noon, yul, aek, old and san, each with three Integer counters followed by
    ''' Chong, Bon, Chung and Kikum amounts held as Double.
    ''' </summary>
    Public Structure gtRecord
        ''' <summary>
        ''' Dim inside a Structure declares a Public field, so every member here can be read and
        ''' written by any caller.
        ''' </summary>
        Dim Week As String
        Dim Section As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Sutak As String
        Dim Saupkiho As String

        Dim noonToyak As Integer
        Dim noonIlsu As Integer
        Dim noonCnt As Integer
        Dim noonChong As Double
        Dim noonBon As Double
        Dim noonChung As Double
        Dim noonKikum As Double

        Dim YulAdmitCount As Integer
        Dim yulIlsu As Integer
        Dim yulCnt As Integer
        Dim yulChong As Double
        Dim yulBon As Double
        Dim yulChung As Double
        Dim yulKikum As Double

        Dim AekAdmitCount As Integer
        Dim aekIlsu As Integer
        Dim aekCnt As Integer
        Dim aekChong As Double
        Dim aekBon As Double
        Dim aekChung As Double
        Dim aekKikum As Double

        Dim oldToyak As Integer
        Dim oldIlsu As Integer
        Dim oldCnt As Integer
        Dim oldChong As Double
        Dim oldBon As Double
        Dim oldChung As Double
        Dim oldKikum As Double

        Dim Sang As Double

        Dim doctorCnt As Double
        Dim silIlsu As Double
        Dim chongIlsu As Double

        Dim dayHaesu As Double  '요양일수
        Dim chaJisu As Double   '병원요양완료시 외래와 지정차수합 
        Dim chaChung As Double

        Dim jinHaesu As Integer   '진료해수
        Dim jinChong As Double 'Money     NOT -- 진찰비총액


        Dim Chunggu As String     '청구여부

        Dim recordCnt As Integer
        Dim sanToyak As Integer
        Dim sanIlsu As Integer
        Dim sanCnt As Integer
        Dim sanChong As Double
        Dim sanBon As Double
        Dim sanChung As Double
        Dim sanKikum As Double

        ''' <summary>
        ''' These names repeat giRecord's amount fields. VB identifiers are case-insensitive, so
        ''' aChongKumak and bhBonKumak below are the same identifiers as giRecord's achongKumak and
        ''' bhbonKumak despite the different spelling.
        ''' </summary>
        Dim chongKumak As Double   '총정구금액
        Dim bChung As Double        '총 본인부담금         
        Dim bChong As Double        '총 지원금          
        Dim aChong As Double        '총 청구금액  
        Dim Jiwon As Double
        Dim disJinHaesu As Integer
        Dim disJinChong As Double
        Dim aChongKumak As Double   '심사후 청구금액
        Dim bhBonKumak As Double   ' 보험본인부담금 
        Dim pChongKumak As Double   '자보용 총정구금액
        Dim pBonKumak As Double   '자보용 총본인부담금
        Dim pChungKumak As Double   '자보용 청구금액 
        Dim pbChungKumak As Double   '자보+감액청구금액 

        ''' <summary>
        ''' Zeroes every counter and amount and clears the seven string fields, so one gtRecord can
        ''' be reused for a new total without leftover sums. A field added to the structure but not
        ''' here would keep its old value across resets.
        ''' </summary>
        Public Sub Initialize()
            Week = ""
            Section = ""
            Saup = ""
            Weibgu = ""
            Sutak = ""
            Saupkiho = ""

            noonToyak = 0
            noonIlsu = 0
            noonCnt = 0
            noonChong = 0
            noonBon = 0
            noonChung = 0
            noonKikum = 0

            YulAdmitCount = 0
            yulIlsu = 0
            yulCnt = 0
            yulChong = 0
            yulBon = 0
            yulChung = 0
            yulKikum = 0

            AekAdmitCount = 0
            aekIlsu = 0
            aekCnt = 0
            aekChong = 0
            aekBon = 0
            aekChung = 0
            aekKikum = 0

            oldToyak = 0
            oldIlsu = 0
            oldCnt = 0
            oldChong = 0
            oldBon = 0
            oldChung = 0
            oldKikum = 0

            Sang = 0

            doctorCnt = 0
            silIlsu = 0
            chongIlsu = 0

            dayHaesu = 0  '요양일수
            chaJisu = 0 '병원요양완료시 외래와 지정차수합 
            chaChung = 0

            jinHaesu = 0   '진료해수
            jinChong = 0 'Money     NOT -- 진찰비총액


            Chunggu = ""     '청구여부

            recordCnt = 0
            sanToyak = 0
            sanIlsu = 0
            sanCnt = 0
            sanChong = 0
            sanBon = 0
            sanChung = 0
            sanKikum = 0

            chongKumak = 0   '총정구금액
            bChung = 0        '총 본인부담금         
            bChong = 0        '총 지원금          
            aChong = 0        '총 청구금액  
            Jiwon = 0
            disJinHaesu = 0
            disJinChong = 0
            aChongKumak = 0   '심사후 청구금액
            bhBonKumak = 0     '공단부담금 
            pChongKumak = 0   '자보용 총정구금액
            pBonKumak = 0   '자보용 총본인부담금
            pChungKumak = 0   '자보용 청구금액 
            pbChungKumak = 0   '자보+감액청구금액 
        End Sub
    End Structure

    ''' <summary>
    ''' Shares giRecord's eight leading fields and Dup. ClaimDuplicateCount and ItemDuplicateCount
    ''' are Integer counters kept apart from Dup. Arrays of this record sit in
    ''' simsaBatchRecord.RemarkRecords.
    ''' </summary>
    Public Structure gcRecord
        Dim Week As String
        Dim Section As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim ackGubun As String
        Dim Inymd As String
        Dim ClaimDuplicateCount As Integer
        Dim Dup As Integer
        Dim spGubun As String
        Dim spCode As String
        Dim ItemDuplicateCount As Integer
        Dim Ymd As String
        Dim Chamgo As String
        Dim yulAek As String
        Dim Sutak As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Gyobu As String
        Dim setEnd As String
        Dim gnSeq As Integer

        ''' <summary>
        ''' Unlike gnRecord, no string here starts as "0": every string becomes "" and each of the
        ''' four Integer fields becomes 0.
        ''' </summary>
        Public Sub Initialize()

            Week = ""
            Section = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            ackGubun = ""
            Inymd = ""
            ClaimDuplicateCount = 0
            Dup = 0
            spGubun = ""
            spCode = ""
            ItemDuplicateCount = 0
            Ymd = ""
            Chamgo = ""
            yulAek = ""
            Sutak = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Gyobu = ""
            setEnd = ""
            gnSeq = 0

        End Sub

    End Structure

    ''' <summary>
    ''' Carries both giDup and Dup after the shared leading fields, so a row is told apart by two
    ''' integers as well as the string fields.
    ''' </summary>
    Public Structure geRecord
        Dim Week As String
        Dim Section As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim ackGubun As String
        Dim Inymd As String
        Dim giDup As Integer
        Dim Ymd As String
        Dim Gyobu As String
        Dim Dup As Integer
        Dim ysCode As String
        Dim Ilsu As Integer
        Dim jojeHaesu As Integer
        Dim yCode As String
        Dim Yewe As String
        Dim ysMyung As String
        Dim Yakgu As String
        Dim Ilto As Double
        Dim Haesu As Integer
        ''' <summary>
        ''' Chongto is Integer while Ilto is Double. Under Option Strict Off, assigning a fractional
        ''' Double to Chongto rounds to even, e.g. 2.5 gives 2 and 3.5 gives 4.
        ''' </summary>
        Dim Chongto As Integer
        Dim yulAek As String
        Dim Sutak As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Gu As String
        Dim bonGubun As String
        Dim Jkymd As String
        Dim seCode As String
        Dim Seq As Integer
        ''' <summary>
        ''' Resets all 34 fields; none of the strings starts as "0".
        ''' </summary>
        Public Sub Initialize()
            Week = ""
            Section = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            ackGubun = ""
            Inymd = ""
            giDup = 0
            Ymd = ""
            Gyobu = ""
            Dup = 0
            ysCode = ""
            Ilsu = 0
            jojeHaesu = 0
            yCode = ""
            Yewe = ""
            ysMyung = ""
            Yakgu = ""
            Ilto = 0
            Haesu = 0
            Chongto = 0
            yulAek = ""
            Sutak = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Gu = ""
            bonGubun = ""
            Jkymd = ""
            seCode = ""
            Seq = 0
        End Sub
    End Structure

    ''' <summary>
    ''' The widest detail record, whose arrays sit in simsaBatchRecord.ItemRecords. Besides the
    ''' shared leading fields it holds many code strings and Double amounts, such as Kumak1, Kumak2,
    ''' Kumak, Danga, mDanga, drugMargin, ibwonKumak1, ibwonKumak2, drgKumak and DrgPercent.
    ''' </summary>
    Public Structure gnRecord
        Dim Week As String
        Dim Section As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim ackGubun As String
        Dim Inymd As String
        Dim giDup As Integer
        Dim Dup As Integer
        Dim Saupkiho As String
        Dim ysCode As String
        Dim Myung As String
        Dim hCode As String
        Dim mCode As String
        Dim Yakgu As String
        Dim Kumak1 As Double
        Dim Kumak2 As Double
        Dim yCode As String
        Dim Gasangu As String
        Dim Danga As Double
        Dim Ilto As Double
        Dim Chongto As Integer
        Dim Kumak As Double
        Dim Ymd As String
        Dim Wecode As String
        Dim Toyak As Double
        Dim Haesu As Integer
        Dim sutakGu As String
        Dim Gumymd As String
        Dim Yoyangno As String
        Dim Yewe As String
        Dim whakCode As String
        Dim Junyong As String
        Dim yulAek As String
        Dim Sutak As String
        Dim Symd As String
        Dim Eymd As String
        Dim Extra1 As String
        Dim Extra2 As String
        Dim Etc3 As String
        Dim shCode As String
        Dim smCode As String
        Dim ehCode As String
        Dim emCode As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim mDanga As Double
        Dim drugMargin As Double
        Dim Jkymd As String
        Dim ohCode As String
        Dim omCode As String
        Dim docKind As String
        Dim docMeonheo As String
        Dim Gu As String
        Dim medGubun As String
        Dim ibwonKumak1 As Double
        Dim ibwonKumak2 As Double
        Dim drgGubun As String
        Dim drgGasan As String
        Dim drgKumak As Double
        Dim hyCode1 As String
        Dim hyCode2 As String
        Dim hyCode3 As String
        Dim OverDuplicateCount As Integer
        Dim overNot As String
        Dim overChongto As Integer
        Dim Gongsang As String
        Dim drgIndex As String
        Dim drgNotItem As String
        Dim Etc9 As String
        Dim Etc10 As String
        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String
        Dim Etc15 As String
        Dim dhCode As String
        Dim dmCode As String
        Dim DrgPercent As Double
        Dim Seq As Integer

        ''' <summary>
        ''' Resets every field. The amounts are Double and start at 0, the Integer counts start at
        ''' 0, and most strings start as "".
        ''' </summary>
        Public Sub Initialize()
            Week = ""
            Section = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            ackGubun = ""
            Inymd = ""
            giDup = 0
            Dup = 0
            Saupkiho = ""
            ysCode = ""
            Myung = ""
            hCode = ""
            mCode = ""
            Yakgu = ""
            Kumak1 = 0
            Kumak2 = 0
            yCode = ""
            Gasangu = ""
            Danga = 0
            Ilto = 0
            Chongto = 0
            Kumak = 0
            Ymd = ""
            Wecode = ""
            Toyak = 0
            Haesu = 0
            sutakGu = ""
            Gumymd = ""
            Yoyangno = ""
            Yewe = ""
            whakCode = ""
            Junyong = ""
            yulAek = ""
            Sutak = ""
            Symd = ""
            Eymd = ""
            Extra1 = ""
            Extra2 = ""
            Etc3 = ""
            shCode = ""
            smCode = ""
            ehCode = ""
            emCode = ""
            Etc4 = ""
            Etc5 = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            mDanga = 0
            drugMargin = 0
            Jkymd = ""
            ohCode = ""
            omCode = ""
            docKind = ""
            docMeonheo = ""
            Gu = ""
            medGubun = ""
            ibwonKumak1 = 0
            ibwonKumak2 = 0
            drgGubun = ""
            drgGasan = ""
            drgKumak = 0
            hyCode1 = ""
            hyCode2 = ""
            hyCode3 = ""
            OverDuplicateCount = 0
            ' overNot, Gongsang, drgIndex and drgNotItem start as the text "0" rather than "". A
            ' check for "" on any of them is False right after Initialize, but True on a default
            ' gnRecord that never passed through here.
            overNot = "0"
            overChongto = 0
            Gongsang = "0"
            drgIndex = "0"
            drgNotItem = "0"
            Etc9 = ""
            Etc10 = ""
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
            dhCode = ""
            dmCode = ""
            DrgPercent = 0
            Seq = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Shares the leading fields, giDup and Dup with the other detail records. Every other member,
    ''' down to engMyung, is a string.
    ''' </summary>
    Public Structure gsRecord
        Dim Week As String
        Dim Section As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim ackGubun As String
        Dim Inymd As String
        Dim giDup As Integer
        Dim Dup As Integer
        Dim skCode As String
        Dim specialCode As String
        Dim Sanghae As String
        Dim skGubun As String
        Dim Susul As String
        Dim Kwamok As String
        Dim Ymd As String
        Dim Chakgyungro As String
        Dim Ibgyungro As String
        Dim Result As String
        Dim yulAek As String
        Dim Sutak As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim docKind As String
        Dim docMeonheo As String
        Dim skMyung As String
        Dim Part As String
        '2018-06-25 추가
        Dim drgGubun As String
        '2018-07-24 추가
        Dim engMyung As String

        ''' <summary>
        ''' Resets every declared field, including drgGubun and engMyung at the end. A field
        ''' declared above without a line here would stay Nothing after a reset.
        ''' </summary>
        Public Sub Initialize()

            Week = ""
            Section = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            ackGubun = ""
            Inymd = ""
            giDup = 0
            Dup = 0
            skCode = ""
            specialCode = ""
            Sanghae = ""
            skGubun = ""
            Susul = ""
            Kwamok = ""
            Ymd = ""
            Chakgyungro = ""
            Ibgyungro = ""
            Result = ""
            yulAek = ""
            Sutak = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            docKind = ""
            docMeonheo = ""
            skMyung = ""
            Part = ""
            '2018.06.25 추가
            drgGubun = ""
            '2018.07.24 추가
            engMyung = ""
        End Sub

    End Structure

    ''' <summary>
    ''' Shares the leading fields and giDup. Jinchal is a string here, as it is in giRecord and
    ''' ysCodeListRecord, and HospitalAdmitAmount is its only Double amount besides Ilto.
    ''' </summary>
    Public Structure gyRecord
        Dim Week As String
        Dim Section As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim ackGubun As String
        Dim Inymd As String
        Dim giDup As Integer
        Dim Ymd As String
        Dim Jinchal As String
        Dim Dup As Integer
        Dim ysCode As String
        Dim yCode As String
        Dim Ilto As Double
        ''' <summary>
        ''' As in geRecord, Chongto is Integer beside a Double Ilto, so an implicit assignment from
        ''' Ilto rounds to even.
        ''' </summary>
        Dim Chongto As Integer
        Dim HospitalAdmitAmount As Double
        Dim Haesu As Integer
        Dim Yewe As String
        Dim yulAek As String
        Dim Sutak As String
        Dim ysMyung As String
        Dim Yongbup As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        ''' <summary>
        ''' Resets each of the 31 fields; Ilto and HospitalAdmitAmount get 0 and the Integer fields
        ''' 0.
        ''' </summary>
        Public Sub Initialize()
            Week = ""
            Section = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            ackGubun = ""
            Inymd = ""
            giDup = 0
            Ymd = ""
            Jinchal = ""
            Dup = 0
            ysCode = ""
            yCode = ""
            Ilto = 0
            Chongto = 0
            HospitalAdmitAmount = 0
            Haesu = 0
            Yewe = ""
            yulAek = ""
            Sutak = ""
            ysMyung = ""
            Yongbup = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
        End Sub

    End Structure

    ''' <summary>
    ''' Name and Content pair stored in chasuRecord.AttachedFiles. Slots that chasuRecord creates
    ''' start with both strings Nothing, not "", unless this Initialize is run on each element.
    ''' </summary>
    Public Structure samFileRecord
        Dim Name As String
        Dim Content As String
        Public Sub Initialize()
            Name = ""
            Content = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Mirrors one row with columns named chasu_*, which dataReadFromDr reads. chungNo is the only
    ''' numeric field and AttachedFiles the only array. Copying a chasuRecord copies the array
    ''' reference, so both copies see the same samFileRecord elements until one of them re-runs
    ''' Initialize.
    ''' </summary>
    Public Structure chasuRecord
        Dim Ym As String
        Dim Sde As String
        Dim Gubun As String
        Dim Chasu As String
        Dim chungNo As Integer
        Dim Chamgo As String
        Dim Week As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Han As String
        Dim Chunggu As String
        Dim oldChasu As String
        Dim Ymd As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim inUser As String
        Dim inDate As String
        Dim sndNumber As String
        Dim sndUser As String
        Dim sndDate As String
        Dim acNumber As String
        Dim acUser As String
        Dim acDate As String
        Dim Api As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim AttachedFiles() As samFileRecord

        Public Sub Initialize()
            Ym = ""
            Sde = ""
            Gubun = ""
            Chasu = ""
            chungNo = 0
            Chamgo = ""
            Week = ""
            Saup = ""
            Weibgu = ""
            Han = ""
            Chunggu = ""
            oldChasu = ""
            Ymd = ""
            Etc1 = "" : Etc2 = "" : Etc3 = ""
            inUser = "" : inDate = ""
            sndNumber = "" : sndUser = "" : sndDate = ""
            acNumber = "" : acUser = "" : acDate = ""
            Api = ""
            Etc4 = "" : Etc5 = ""
            ' Erase only sets this copy's array reference to Nothing; another structure copy that
            ' shares the old array keeps it and its elements.
            Erase AttachedFiles
            ' ReDim Preserve on a Nothing array has nothing to keep and builds a new array with
            ' upper bound 10, i.e. 11 slots. UBound(AttachedFiles) is therefore 10 even when no
            ' file is attached, and each slot's Name and Content are Nothing.
            ReDim Preserve AttachedFiles(10)
        End Sub

        ''' <summary>
        ''' Fills the record from one DataRow by column name. Every scalar field below is
        ''' overwritten, so the visible effect of the Initialize call is resetting AttachedFiles to
        ''' 11 empty slots and dropping files held before. A column missing from the row's table
        ''' raises ArgumentException from the indexer; fields read before it stay set and the rest
        ''' keep their reset values.
        ''' </summary>
        Public Sub dataReadFromDr(ByVal dR As DataRow)
            Me.Initialize()

            ' Appending "" turns a DBNull column into "", because the & operator treats DBNull as
            ' empty. Trim then strips surrounding spaces, so a NULL and an all-blank column both
            ' end up "", and "  A1 " becomes "A1".
            Ym = Trim(dR("chasu_ym") & "")
            Sde = Trim(dR("chasu_sde") & "")
            Gubun = Trim(dR("chasu_gubun") & "")
            Chasu = Trim(dR("chasu_chasu") & "")
            ' chungNo has no DBNull guard. Option Strict Off converts the Object to Integer
            ' implicitly, so 12 or "12" both give 12 and 12.5 rounds to 12. A DBNull or
            ' non-numeric value raises InvalidCastException.
            chungNo = dR("chasu_chungno")
            Chamgo = Trim(dR("chasu_chamgo") & "")
            Week = Trim(dR("chasu_week") & "")
            Saup = Trim(dR("chasu_saup") & "")
            Weibgu = Trim(dR("chasu_weibgu") & "")
            Han = Trim(dR("chasu_han") & "")
            Chunggu = Trim(dR("chasu_chunggu") & "")
            oldChasu = Trim(dR("chasu_oldchasu") & "")
            Ymd = Trim(dR("chasu_ymd") & "")
            Etc1 = Trim(dR("chasu_etc1") & "")
            Etc2 = Trim(dR("chasu_etc2") & "")
            Etc3 = Trim(dR("chasu_etc3") & "")
            inUser = Trim(dR("chasu_inuser") & "")
            inDate = Trim(dR("chasu_indate") & "")
            sndNumber = Trim(dR("chasu_sndnumber") & "")
            sndUser = Trim(dR("chasu_snduser") & "")
            sndDate = Trim(dR("chasu_snddate") & "")
            acNumber = Trim(dR("chasu_acnumber") & "")
            acUser = Trim(dR("chasu_acuser") & "")
            acDate = Trim(dR("chasu_acdate") & "")
            Api = Trim(dR("chasu_api") & "")
            Etc4 = Trim(dR("chasu_etc4") & "")
            Etc5 = Trim(dR("chasu_etc5") & "")

        End Sub

    End Structure

    ''' <summary>
    ''' Groups gcRecord and gnRecord arrays under an Exist flag. As with chasuRecord, copying this
    ''' structure shares both arrays rather than duplicating them.
    ''' </summary>
    Public Structure simsaBatchRecord
        Dim Exist As Boolean
        Dim RemarkRecords() As gcRecord
        Dim ItemRecords() As gnRecord
        Public Sub Initialize()
            Exist = False
            Erase RemarkRecords
            ' After Erase, ReDim Preserve (0) builds a one-element array, so a reset batch holds
            ' one default gcRecord at index 0 rather than an empty array. UBound returns 0, and a
            ' loop from 0 to UBound visits that blank element once.
            ReDim Preserve RemarkRecords(0)
            Erase ItemRecords
            ' ItemRecords gets the same one-element shape. Its default gnRecord has Nothing in
            ' overNot, Gongsang, drgIndex and drgNotItem, not the "0" that gnRecord.Initialize
            ' would give.
            ReDim Preserve ItemRecords(0)
        End Sub

    End Structure

    ''' <summary>
    ''' Per-chart entry with several date strings, ldrg code fields and six *Table string fields,
    ''' jrTable to jyTable. Age and giDup are its only numbers, and Age is Integer here but a string
    ''' in giRecord.
    ''' </summary>
    Public Structure checkSubjectListRecord
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Suname As String
        Dim Ymd As String
        Dim Ibymd As String
        Dim Startymd As String
        Dim Endymd As String
        Dim Symd As String
        Dim Eymd As String
        Dim simsaEnd As String
        Dim checkEnd As String
        Dim Jabo As String
        Dim Kwamok As String
        Dim ldrgYmd As String
        Dim ldrgCode As String
        Dim Ilyun As String
        Dim jupsuNO As String
        Dim Sayu As String
        Dim simsaChasu As String
        Dim inKey As String
        Dim ldrgGubun As String
        Dim ldrgIndex As String
        Dim itVcode As String
        Dim Age As Integer
        Dim giDup As Integer
        Dim itSanghae As String
        Dim sldrgCode As String
        Dim jrTable As String
        Dim jnTable As String
        Dim jcTable As String
        Dim jsTable As String
        Dim kbTable As String
        Dim jyTable As String
        Public Sub Initialize()
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Suname = ""
            Ymd = ""
            Ibymd = ""
            Startymd = ""
            Endymd = ""
            Symd = ""
            Eymd = ""
            ' simsaEnd, checkEnd and Jabo start as the text "0"; every other string in this record
            ' starts as "".
            simsaEnd = "0"
            checkEnd = "0"
            Jabo = "0"
            Kwamok = ""
            ldrgYmd = ""
            ldrgCode = ""
            Ilyun = ""
            jupsuNO = ""
            Sayu = ""
            simsaChasu = ""
            inKey = ""
            ldrgGubun = ""
            ldrgIndex = ""
            itVcode = ""
            Age = 0
            giDup = 0
            itSanghae = ""
            sldrgCode = ""
            jrTable = ""
            jnTable = ""
            jcTable = ""
            jsTable = ""
            kbTable = ""
            jyTable = ""
        End Sub
    End Structure

    Public Structure prescriptionCodeRecord '약처방코드 테이블. [gjm_pre table]
        Dim Ymd As String
        Dim Key As String   '20151027  PreKey -> Key 수정.
        Dim Dup As Integer
        Dim Gyobu As String
        Dim ysCode As String
        Dim Ilsu As Integer
        ''' <summary>
        ''' Jojehaesu is the same identifier as geRecord's jojeHaesu to VB, which ignores case,
        ''' though the two structures hold separate copies.
        ''' </summary>
        Dim Jojehaesu As Integer
        Dim yCode As String
        Dim Yewe As String
        Dim Myung As String
        Dim Yakgu As String
        Dim hToyak As Double
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim Jt019Code As String
        Dim Jt007Code As String
        ''' <summary>
        ''' JT007Auto is the only Boolean and resets to False; the three Jt code fields around it
        ''' are strings reset to "".
        ''' </summary>
        Dim JT007Auto As Boolean
        Dim Jt017Code As String
        '#####################
        Dim hCode As String
        Dim mCode As String
        Dim Gu As String
        Dim bonGubun As String
        Dim seCode As String
        ''' <summary>
        ''' Resets all 23 fields with colon-joined assignments; unlike gnRecord, none of its strings
        ''' starts as "0".
        ''' </summary>
        Public Sub Initialize()
            Ymd = ""
            Key = "" : Dup = 0 : Gyobu = "" : ysCode = "" : Ilsu = 0 : Jojehaesu = 0
            yCode = "" : Yewe = "" : Myung = "" : Yakgu = ""
            hToyak = 0 : Haesu = 0 : Chongto = 0
            Jt019Code = "" : Jt007Code = "" : JT007Auto = False : Jt017Code = ""
            hCode = "" : mCode = "" : Gu = "" : bonGubun = "" : seCode = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Uses the spGubun, spCode, Ymd, Gyobu and Chamgo names also found in gcRecord, adding jKey
    ''' and a Duplicate flag. GnDup is its Integer count.
    ''' </summary>
    Public Structure chamgoRecord
        '#####################
        Dim Seq As Integer        '배열인덱스[0]만 사용.
        Dim spGubun As String     '항목구분( S검사, P병리, X판독)  gjm_chamg테이블.
        Dim Ymd As String         '날짜. 진료일or입/퇴원일.
        Dim spCode As String      '항목코드.( 특수간호료코드, 간호/호스피스코드)
        Dim Gyobu As String       '항목종류. gjm_suga의 su_gbn과 연동.(간호료는 7)
        Dim GnDup As Integer      '일수 혹은 횟수

        Dim jKey As String
        Dim Chamgo As String
        ''' <summary>
        ''' Duplicate is the only Boolean and resets to False, so a fresh record is not marked as a
        ''' duplicate.
        ''' </summary>
        Dim Duplicate As Boolean
        Public Sub Initialize()
            Seq = 0
            spGubun = "" : Ymd = "" : spCode = "" : Gyobu = "" : GnDup = 0
            jKey = ""
            Chamgo = "" : Duplicate = False
        End Sub
    End Structure

    ''' <summary>
    ''' List entry keyed by ysCode and yCode with Double Danga, Ilto, hToyak and Auto and Integer
    ''' Dup, Chongto, Haesu and Seq. autoSuga is a separate Boolean from the Double Auto.
    ''' </summary>
    Public Structure ysCodeListRecord
        Dim ysCode As String    '산정유대.
        Dim Ymd As String
        Dim Dup As Integer
        Dim yCode As String     '약품코드, 수가코드.
        Dim Danga As Double
        Dim Ilto As Double
        Dim Chongto As Integer
        Dim hToyak As Double
        Dim Haesu As Integer
        Dim Yewe As String
        Dim Jinchal As String
        Dim ysMyung As String
        Dim Yongbup As String
        Dim Auto As Double
        Dim Gu As String
        '#####################
        Dim Seq As Integer

        Dim autoSuga As Boolean
        Dim Amplification As String
        ''' <summary>
        ''' originIlto is reset to 0 on its own, independent of Ilto; Initialize does not copy one
        ''' into the other.
        ''' </summary>
        Dim originIlto As Double
        Public Sub Initialize()
            ysCode = ""
            Ymd = "" : Dup = 0 : yCode = "" : Danga = 0 : Ilto = 0 : Chongto = 0 : hToyak = 0
            Haesu = 0 : Yewe = "" : Jinchal = "" : ysMyung = "" : Yongbup = "" : Auto = 0 : Gu = ""
            ' Amplification starts as the text "0" and autoSuga as False; the other strings start
            ' as "" and the numbers as 0.
            Seq = 0 : autoSuga = False : Amplification = "0" : originIlto = 0
        End Sub
    End Structure

End Class
