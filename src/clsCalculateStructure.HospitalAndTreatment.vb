Option Strict Off
Option Explicit On
Partial Public Class clsCalculateStructure
    Partial Structure hospitalInfoDateRecord
        ''' <summary>
        ''' Resets every field listed here. dietitianCount, dietitianEtcCount, cookerCount,
        ''' cookerEtcCount and hinfoInfectGrade go to 0, and is요양정신병원 to False. nurseNightOnly,
        ''' nurseNight, nurseLockWardEx, readingMRIType and readingMRITest go to "0", and the other
        ''' strings to empty. It must be called explicitly, and a field added to the structure keeps
        ''' its earlier value across calculations unless a line for it is added here.
        ''' </summary>
        Public Sub Initialize()
            dietitianDate = "" '영양사 정원산정 기준일
            dietitianCount = 0 '영양사 정원
            dietitianGrade = "" '영양사 가산 구분(A)
            dietitianCheck = "" '영양사 확인
            dietitianEtcCount = 0 '영양사 정원 미적용 기준병상 수
            cookerDate = "" '조리사 정원산정 기준일
            cookerCount = 0 '조리사 정원
            cookerGrade = "" '조리사 가산 구분(A)
            cookerEtcCount = 0 '조리사 정원 미적용 기준병상 수
            selectDate = "" '선택진료비 신고기준일
            selectCheck = "" '선택진료비 신고 학ｺ食
            directDate = "" '직접조사등급 적용기준일
            directCheck = "" '직접조사등급 학ｺ食
            nurseDate = "" '간호등급 학ｹ確준학ｼ上
            nurseGrade = "" '간호등급
            nurseCheck1 = "" '간호간병 통합서비스 폴리지여 군구분
            nurseCheck2 = "" '간호간病 통합서비스 고무지여 군구분
            nurseNightOnly = "0" '야간전担간呼인력 가산
            nurseNight = "0" '간호등급 가산-야간전담간호인력선정병동, (월평均입원환者 40人이上인 脹呼기관)
            nurseGrades = ""
            nurseLockWardEx = "0"
            readingDate = "" '영상의학과전문의 판독료 가산 기준일
            readingCheck = "" '영상의학과전문의 판독료 가산 학ｺ食
            readingMRIType = "0" '영상의학과전문의 판독료 가산(MRIType)
            readingMRITest = "0" '영상의학과전문의 판독료 가산(MRIType)
            doctorDate = "" '전문病원 소아전문의 가산 기준일
            doctorGrade = "" '전문病원 소아전문의 가산
            doctorCheck = "" '전문病원 소아전문의 가산 学ｺ食
            icuDate = "" '集중治療실가산 기준일
            icuGrade = "" '集중治療실가산 학ｵ分
            icuCheck = "" '集중治療실가산 学ｺ食
            icuGrades = "" '集중治療실가산
            icuDoctors = "" '集중治療실 전문의 수
            npDate = "" '新생아치료 가산 기준일
            npGrade = "" '新생아치료 가산
            regionDate = "" '지역계수 적용기준일
            regionCheck1 = "" '지역계수 1차 가산구분
            regionCheck2 = "" '지역계수 2차 가산구분
            pharmacistDate = "" '総합관리료 약사 확認 学š査일
            pharmacistCheck1 = "" '総합관리료 가산(약제료 분리 제외)
            pharmacistCheck2 = "" '総합관리료 가산(약제료 분리)
            pharmacistCheck3 = "" '総합관리료 가산(automation化조제기 설置)
            pharmacistCheck4 = "" '総합관리료 가산(入院약제관리 학ｼ上가)
            wdrgDate = ""
            wdrgGrade = ""
            wdrgCheck1 = ""
            wdrgCheck2 = ""
            qualityDate = "" '질高수가 가산 기준일
            qualityCheck1 = "" '질高수가 가산(入院이행력, 総합관리료 제外)
            qualityCheck2 = "" '질高수가 가산(総합관리료, LDRG, 일부호스피스)
            qualityCheck3 = "" '질高수가 가산(WDRG)
            hinfoDate = "" '의료기관 기본정보 기준일
            hinfoCheck = "" '의료기관 기본정보 학ｺ食
            hinfoSpecialGrade = "" '의료기관 기본정보 特殊학ｵ分療관 (上級総合病원, 総合병원, 전문병원, 병원)
            hinfoSpecialCategory = "" '의료기관 기본정보 特殊학ｵ分療관 Category에 따른 병원구분
            hinfoInfect = "" '의료기관 기본정보 감염관리실 설置여부
            hinfoSecu = "" '의료기관 기본정보 보안요원배置여부
            hinfoTwinBed = "" '의료기관 기본정보 2人용병실 확保여부
            hinfoResClinic = "" '의료기관 기본정보 입원지여 의료기관 공고현황
            hinfoInfectGrade = 0 '의료기관 기본정보 감염관리실 설置등급
            hinfoInfectGasan = "" '의료기관 기본정보 감염관리 가산 적용여부
            hinfoLDRGQuality = "" '의료기관 기본정보 LDRG질高수가가산 적용여부
            hinfoLockWardManage = "" '의료기관 기본정보 정신과폐쇄병동관리료
            icuBabyDate = "" '소아입원환者 集중治療실 가산 학ｹ確준학ｼ上
            icuBabyGrade = "" '소아입원환者 集중治療실 가산 학ｹ確준학ｼ上
            icuBabyCheck = "" '소아입원환者 集중治療실 가산 체크령
            icuBabyGrades = "" '소아입원환者 集중治療실 가산 학ｹ確준학ｼ上
            icuBabyDoctors = "" '소아입원환者 集중治療실 가산 학ｹ確준학ｼ上
            icuChildDate = "" '소아입원환者 전문病원 가산 학ｹ確준학ｼ上
            icuChildGrade = "" '소아입원환者 전문病원 가산 학ｹ確준학ｼ上
            icuChildCheck = "" '소아입원환者 전문病원 가산 체크령
            icuChildGrades = "" '소아입원환者 전문病원 가산 학ｹ確준학ｼ上
            icuChildDoctors = "" '소아입원환者 전문病원 가산 학ｹ確준학ｼ上
            hiIINightTreat = "" '병원II器 야間休日 진료가산 대상병원 여부 학ｹ確준학ｼ上
            hiIIWeekDays = "" '병원II器 야間休日 진료가산 대상병원 平日(토·일에 학ｹ珤근") 여부 학ｹ確준학ｼ上
            hiII개문시간 = "" '병원II器 08～18시에 학ｹ珤근"하는 경학ｰ 1, 08～18시 이외 시간대에 耕소하는 경학ｰ 2 기준학ｼ上
            is요양정신병원 = False '요양정신병원 小ｧ ＆ 값
        End Sub
    End Structure
    ''' <summary>
    ''' Element type of treatmentRecord.ChamgoDays. Its bedReason, bedReasonText and bedYmd fields
    ''' have the same names and types as fields of treatmentRecord. Symd and Eymd are Strings, so
    ''' range checks on them depend on a fixed-width text format.
    ''' </summary>
    Structure jj006ChamgoRecord
        Dim bedReason As String
        Dim Symd As String
        Dim Eymd As String
        Dim bedReasonText As String
        Dim bedYmd As String
        ''' <summary>
        ''' Resets all five fields, bedYmd included. ReDim does not call this, so array elements
        ''' created that way hold Nothing until it is called on them.
        ''' </summary>
        Public Sub Initialize()
            bedReason = "" '병상 사용사유
            Symd = "" '병상 시작일
            Eymd = "" '병상 종료일
            bedReasonText = "" '특정환경 내용
            bedYmd = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Element type of treatmentRecord.BedGubunEntries. Symd and Eymd bound a period as Strings,
    ''' with the same text-ordering caveat as the other date fields.
    ''' </summary>
    Structure bedGubunRecord
        Dim spCode As String '진료과목코드
        Dim bedGubun As String '병상 구분
        Dim Symd As String '병상 시작일
        Dim Eymd As String '병상 종료일
        ''' <summary>
        ''' Resets all four fields. As with jj006ChamgoRecord, elements made by ReDim do not get
        ''' this call.
        ''' </summary>
        Public Sub Initialize()
            spCode = "" '진료과목코드
            bedGubun = "" '병상 구분
            Symd = "" '병상 시작일
            Eymd = "" '병상 종료일
        End Sub
    End Structure
    ''' <summary>
    ''' One treatment line of a claim. This is a value type, so a copy taken by assignment, by a
    ''' ByVal argument or as the For Each variable over an array is separate. Initialize or field
    ''' writes on such a copy leave the stored element unchanged, so address the element as arr(i)
    ''' or pass it ByRef. Dim inside a Structure declares a Public field.
    ''' </summary>
    Structure treatmentRecord
        Dim inOut As String '입/외래구분
        Dim Jinchal As String '진찰번호
        Dim oJinchal As String 'Origin 진찰번호
        Dim Key As String '항목구분
        Dim ysCode As String '요양기관 종별코드
        Dim ysMyung As String '요양기관명칭
        Dim InsuranceDate As String '전기별구분
        Dim Gu As String '구분
        Dim Wecode As String 'Weeks학ｼ上(초재진반복분야), 분학ｹ 마ｹ上말기(한방향정신과)
        Dim yCode As String '요양기관 학ｼ上별기”ﾈ호
        Dim baseDanga As Double '수가기본단가
        Dim Danga As Double '적용단가
        Dim Kumak As Double '금액
        Dim Ilto As Double '吏处일수 및 투약량
        Dim Haesu As Integer '해수
        Dim hToyak As Double '반복적 투약일수
        Dim Chongto As Integer '총투약일수
        Dim Yongbup As String '용법
        Dim Yakgu As String '약제구분
        Dim Gasan As String '가산구분
        Dim jkGu As String '전기별구분(처방여부관학ｨ)
        Dim Simya As String '야간休일구분
        Dim sutakGu As String '외부조제구분
        Dim Yoyangno As String '요양개시일부호
        Dim Gumsaymd As String '검사(판독)일자(환者별)
        Dim Date2 As String '처방전발행일자(DUR학ｹ確준학ｼ上)
        Dim hCode As String '병원분류 장비구분
        Dim mCode As String '병원분류 장비구분
        Dim Susul As String '수吏구분 珤술分류 미수가 장비가산
        Dim Tejang As Double 'Tejang료금
        Dim Yewe As String '예제로그램통합(반복분야)

        'DUR배反구분
        Dim ghChk As String '고향령자 주의食법 해당여부
        Dim smChk As String '소아학ｹ楼제 주의食법 해당여부
        Dim naiChk As String '고향령자 내학ｹ楼 병용食법 해당여부
        Dim noinChk As String '신생아 내학ｹ楼 병용食법 해당여부

        Dim Kumak1 As Double '(Key) 금액1
        Dim Kumak2 As Double '급여 금액
        Dim Kumak3 As Double '(Key) 금액3
        Dim Kumak4 As Double '금액4(본인학ｺ担금)
        Dim Kumak5 As Double '(Key) 금액5(환자학ｺ担금, Kumak4+Kumak5=Tejang)
        Dim Kumak6 As Double '차액(급여-본인부담, 비급여 학ﾐ호사 부담액)
        Dim Kumak7 As Double '감액
        Dim Kumak8 As Double '부담%(보호자부담금, 보학ﾈ자부담금)
        Dim Kumak9 As Double '환자부담患者 산정특례
        Dim Kumak10 As Double '총금액
        Dim Gyobu As String '특정내역 교부 여부
        Dim Symd As String '의약분업예외(환자본인의사부담) 특례적용(적용시작일자)
        Dim FinishDate As String '특정기호 적용 시작일자 (이행력보상금 학⓵算 제外 대상자인 경학ｰ, 전산上 특정기호 OSEG만 생성됨)
        Dim Lymd As String '특정기호 적용 종료일자 (이행력보상금 학⓵算 제外 대상자인 경학ｰ, 전산上 특정기호 OSEG만 생성됨)
        Dim extendCode As String '확장식별기호
        Dim Junyong As String 'DUR전 용枝
        Dim Sungbun As String 'DUR전 성분ID
        Dim Dur As String 'DUR食법 해당항목
        Dim Age As String 'DUR연령
        Dim AgeDanwi As String 'DUR연령단위
        Dim Kwamok As String '과목코드
        Dim LTCDRG As String
        Dim NotJumsu As String '수술불인정에 부학ｴ되는 처치 및 珤술ID
        Dim notWDRG As String 'WDRG제外항목
        Dim Bohoon As String '보학ﾈ유형구분
        Dim ohCode As String '1차수술학부식종류
        Dim omCode As String '1차수술속학ｼ上별기”ﾈ호
        Dim dpresYn As String 'DUR병용식법 해당여부
        Dim dpresReason As String 'DUR병용식법 해제사유 코드
        Dim maxIlto As Double '吏处일수 1학ｼ上분 중 가장 많은 일수
        Dim mDanga As Double '1차 식대단가 (가장 금액이 큰 식대 단가)
        Dim cDanga As Double '1차 식대단가외 食대 총 단가
        Dim drugMargin As Double '차액감산금액(감액)
        Dim dementiaMedi As String '인지학ｹ楼제 여부
        Dim hyangMedi As String '향령자학ｹ楼제 여부
        Dim dLiquid As Boolean '피학ｹ楼제(좌약제, Liquid제, 산제)가산 적용학ｩ목 여부
        Dim drgDanga As Double 'DRG 금액계산에 활용되는 단가(originâ원日수에 적용)
        Dim drgKumak As Double 'DRG확인 학ⓛﾍ금액
        Dim drgGasan As String 'DRG금액 학⓵算을 위한 가산단가 대상 여부
        Dim UCode100 As String '비급여 여부 CHECK('' : 급여, '1' : 전액 비급여, '2' : 혼합학ｼ上 비급여)(잠定비급여)
        Dim JsCode005 As String '개학ｹ楼제 처방기간(일수 초과구분) - Kumak4 값 원點금액여부
        Dim JsCode006 As String '개학ｹ楼제 학ﾐ외환자 산정여부
        Dim JsCode007 As String '개학ｹ楼제 용량 초과사유기재 - 사용량(중중질환자에 학한약제, 소아환자 사용)
        Dim JsCode008 As String '중증영유학ｹ楼제 학ﾐ외환자 산정 사유
        Dim JtCode001 As String '개학ｹ楼제 이상반응
        Dim JtCode007 As String '구분A105(5%) 인정여부
        Dim JT007Auto As Boolean '구분A105(5%) CHECK후 저장시 전체인정에 CHECK
        Dim JtCode017 As String 'MRI, MRA, CT, PET, CT+PET학申시, 그에 속한 학ｧ원 및 학申曝装(장비CODE)표시
        Dim JtCode019 As String 'CT 조영제 주사기 분학ﾐ(pump) 사용여부
        Dim JtCode020 As String 'CT 조영제 등(2종 이上) 사용여부
        Dim JtCode023 As String '진단학呼 특정기호학ｹ確준학ｼ上
        Dim JxCode999 As String '명학｀j
        Dim docKind As String '전문의 구분
        Dim docMeonheo As String '전문의 면허번ｳ"
        Dim shCode As String '진료의 학ｼ上별기”ﾈ호
        Dim smCode As String '진료의 면허번ｳ"
        Dim ehCode As String '동학ｴ의 학ｼ上별기”ﾈ호
        Dim emCode As String '동학ｴ의 면허번ｳ학ｼ上
        Dim medGubun As String '약학Œ량관리료 사전박학ｼ上학ｹ燕 치료여부
        Dim drgGubun As String 'DRG해당부학＂ﾈ따른 분류 고유번ｳ
        Dim drgSono As String 'DRG 소코드
        Dim drgAddSuga As String 'DRG환자 추가수가 학ｼ上
        Dim drgYCode As String 'DRG학ｼ上별기”ﾈ호(검체학ｼ上분별기”ﾈ호)
        Dim drugMarginCode As String 'KCD = Code(m1980)
        Dim ibIndex As String '입원실료 종류
        Dim ibwonKumak1 As Double '입원실료(차액제외)입원수술학ﾐ령가산금액
        Dim ibwonKumak2 As Double '입원실료 특정기호 학ⓛﾍ금액
        Dim tewonYak As String '특수치료학ｹ楼제료 여부
        Dim bedGubun As String '병상구분
        Dim gasanKumak As Double '가산금액
        Dim bonIndex As String '200/300본인부담율 적용 여부
        Dim bonKumak As Double '200/300본인부담금학ｱ液
        Dim chungKumak As Double '총진료비에학ｳ担액
        Dim allKumak As Double '총진료비
        Dim selectKumak As Double '선택진료비(%적용시는 시작일자 기록)
        Dim bigupKumak As Double '100%급여합계금액
        Dim dpGubun As String '기학ｷ코어스구분
        Dim dpCode As String '기학ｷ코어스코드
        Dim dpYoyangkiho As String '기학ｷ요양기관기”ﾈ호
        Dim addCode As String '기학ｷ코어스코드 추가말학단가 코어스 학ｼ上별学ｧ장
        Dim notAdd As String '점수미적용가산항목
        Dim Chamgo As String '코어스구분 특정기호식 비고
        Dim npAddSuga As String '신생아치료확학ｼ上급여 추가수가
        Dim Basis As String '점수 및 금액산출근학ﾐ
        Dim seCode As String '특수관학ｨ학ｼ上별기”ﾈ호
        Dim hyCode As String '향령자관학ｨ학ｼ上별기”ﾈ호
        ''' <summary>
        ''' Arrays are reference types, so assigning one treatmentRecord to another copies only the
        ''' array references. Both records then share hyCodes, ChamgoDays, Appendices and
        ''' BedGubunEntries, and a write to an element through one is seen through the other.
        ''' Initialize swaps in new arrays, which detaches the record it runs on and leaves the old
        ''' arrays as they were for any copy still holding them.
        ''' </summary>
        Dim hyCodes() As String '향령자관학ｨ학ｼ上별기”ﾈ호
        Dim notChajisu As String '차지수KEY
        Dim Saup As String '韓约급여용 사업小ｧ’구분(학旋인진료)
        Dim Hanbang As String '韓約급여용 사업小ｧ’구분
        Dim satChk As String 'Visit수납段체구분
        Dim exCheck As String '산정특례학ｹ定학ｱ646ﾆ자 체크령
        Dim autoSuga As Boolean 'Chon호스피스, 초재진 반学ｵ分 진료 등의 자동학ｸ확학ｧ장 여부
        Dim chunaTerm As String '초재진반복기간 분학ｹ(발병일학ｼ上(일수), 격주횟수(요일))
        Dim JjCode007 As String '초재진반복기간 확학ｧ장 적용사유
        Dim chunaDoctor As String '초재진반복기간 확학ｧ장 적용자(담당의)
        Dim bedIndex As String '병상구분
        Dim bedReason As String '병상 사용사유
        Dim bedReasonText As String '특정환경 내용
        Dim bedYmd As String
        ''' <summary>
        ''' A count held as a String and reset to "0". Option Strict Off lets it take part in
        ''' arithmetic through implicit conversion, and a value that is not numeric text throws
        ''' InvalidCastException at that point.
        ''' </summary>
        Dim bedDay As String '입원기간중 환자구역 등의 병상에 입원한 일수
        Dim ibwon2RoomKumak As Double '入院2人실료가산료초과금액
        Dim ibwon3RoomKumak As Double '入院3人실료가산료초과금액
        Dim ibwon2RoomKumak1 As Double '2人실 入院실료 차액 2人 이学｣ 입원실의 1人당 금액
        Dim ibwon3RoomKumak1 As Double '2人실 入院실료 차액 3人 이学｣ 입원실의 1人당 금액
        Dim ibwon2RoomKumak2 As Double '3人실 入院실료 차액 2人 이学｣ 입원실의 1人당 금액
        Dim ibwon3RoomKumak2 As Double '3人실 入院실료 차액 3人 이学｣ 입원실의 1人당 금액
        Dim ibwon2RoomKumakNP As Double '제왕절개분만 2人입원시 차액 80%
        Dim ibwon3RoomKumakNP As Double '제왕절개분만 3人입원시 차액 80%
        Dim drgAddCodeName As String '(주學｣학ｳ1101)기본행위포학ｨ별기”ﾈ호명칭(내역표시용)
        Dim drgBaseIbwonKumak As Double '기본행위포학ｨ금액(행위+입원일수)
        Dim drgAddIbwonKumak As Double '가산행위포학ｨ금액(행위+입원일수)(K881=행위포학ｨK881+입원일수)
        Dim drgPer As Double '(A) 000학ｼ上 중 000학ｼ上 113학ｼ上 차지율 비고 '의원'으로 학ｧ登
        Dim tejangExist As Boolean 'Tejang료금의 입력여부, Tejang료금액폐쇄병동시 발생학｡환者식 제외건체크령(0:기본, 1:대상학ｧ登, 2:대상學指)
        Dim JunyongMyung As String 'DUR전 용枝
        Dim ChamgoDays() As jj006ChamgoRecord  '特정환경 정보
        Dim Appendices() As chamgoRecord
        Dim infectSupervision As String '감염관리실 감독金 대상 여부
        Dim safeSupervision As String '안전病원督금 대상 여부
        Dim isTrust As Boolean '위한 대상 여부
        Dim tewonMedi As String '특수치료학ｹ楼제료 약학ｹ楼제료
        Dim notPayAdd As String '산정특례 항목학ｵ分
        Dim notAmount As String 'DUR식정 비고항목부담금액(절학｣담금액, RAW.금액6)
        Dim npNot As String '신생아치료불학｡정제외 항목학ｵ分
        Dim hemoNot As String '혈액투석불학｡정제외 항목학ｵ分
        Dim overNot As String '과잉진료불학｡정제외 항목학ｵ分
        Dim overChongto As Integer '총투약일수 학⓵算 제外학ｵ分
        Dim Gongsang As String '치료재료학ﾐ료품재료가格 고시価격 항목학ｹ定 비고
        Dim isInspect As Boolean '직접조사학₩학｡시항목 여부
        Dim drgIndex As String 'DRG입원 해당여부 (choice)
        Dim drgNotItem As String 'DRG입원 대상제外항목 유형
        Dim dhCode As String '1차수술학부식종류
        Dim dmCode As String '1차수술속학ｼ上별기”ﾈ호
        Dim BedGubunEntries() As bedGubunRecord  '병상구분별 학ⓛﾇ泣
        Dim notActing As String '非비급여 허용비율 초과食체수익 항목
        Dim Changeymd As String '환者認学ｵ分변경 기준일학ｼ上
        Dim isCorona As Boolean '코學占学ｰ저감료 대상학ｩ목 여부
        Dim Kind As String '계道
        Dim bonPercent As Double '본인부담율
        Dim Amp As String '변동율(증산추가)
        Dim originIlto As Double '본래 지여일수
        Dim restIlto As Double '산학ｰ 대상제外됐던 일수
        Dim hKeyIndex As String '요양병원 간병비 적용항목
        Dim 일차의료만성질환 As String '일차의료 만성질환관물금 비고
        Dim Giwang As String '기왕력
        Dim covMedType As String '코學占学ｰ먹는치료제
        Dim onlyMedicalJumsu As String '의료기관인증 보상금액

        ''' <summary>
        ''' Stands in for a constructor, since a Structure cannot declare an instance Sub New
        ''' without parameters. A record that is only declared has Nothing in every String and
        ''' array, 0 in numbers and False in Booleans. After this call several flags hold "0",
        ''' drgPer holds 1 and four arrays hold one element each, so a declared record and a reset
        ''' one do not hold the same values.
        ''' </summary>
        Public Sub Initialize()
            inOut = "" '입/외래구분
            Jinchal = "" '진찰번호
            oJinchal = "" 'Origin 진찰번호
            Key = "" '항목구분
            ysCode = "" '요양기관 종별코드
            ysMyung = "" '요양기관명칭
            InsuranceDate = "" '전기별구분
            Gu = "" '구분
            Wecode = "" 'Weeks학ｼ上(초재진반복분야), 분학ｹ 마ｹ上말기(한방향정신과)
            yCode = "" '요양기관 학ｼ上별기”ﾈ호
            baseDanga = 0 '수가기본단가
            Danga = 0 '적용단가
            Kumak = 0 '금액
            Ilto = 0 '吏处일수 및 투약량
            Haesu = 0 '해수
            hToyak = 0 '반복적 투약일수
            Chongto = 0 '총투약일수
            Yongbup = "" '용법
            Yakgu = "" '약제구분
            Gasan = "" '가산구분
            jkGu = "" '전기별구분(처방여부관학ｨ)
            Simya = "" '야간休일구분
            sutakGu = "" '외부조제구분
            Yoyangno = "" '요양개시일부호
            Gumsaymd = "" '검사(판독)일자(환者별)
            Date2 = "" '처방전발행일자(DUR학ｹ確준학ｼ上)
            hCode = "" '병원분류 장비구분
            mCode = "" '병원분류 장비구분
            Susul = "" '수吏구분 珤술分류 미수가 장비가산
            Tejang = 0 'Tejang료금
            Yewe = "" '예제로그램통합(반복분야)

            'DUR배反구분
            ghChk = "" '고향령자 주의食법 해당여부
            smChk = "" '소아학ｹ楼제 주의食법 해당여부
            naiChk = "" '고향령자 내학ｹ楼 병용食법 해당여부
            noinChk = "" '신생아 내학ｹ楼 병용食법 해당여부

            Kumak1 = 0 '(Key) 금액1
            Kumak2 = 0 '(RAW)금액2
            Kumak3 = 0 '(Key) 금액3
            Kumak4 = 0 '(RAW)금액4
            Kumak5 = 0 '(RAW)금액5
            Kumak6 = 0 '(RAW)금액6(비급여금액)
            Kumak7 = 0 '(Key) 금액7
            Kumak8 = 0 '(Key) 금액8
            Kumak9 = 0 '(Key) 금액9
            Kumak10 = 0 '총진료비
            Gyobu = "" '특정내역 교부 여부
            Symd = "" '의약분업예외(환자본인의사부담) 특례적용(적용시작일자)
            FinishDate = "" '특정기호 적용 시작일자 (이행력보상금 학⓵算 제外 대상자인 경학ｰ, 전산上 특정기호 OSEG만 생성됨)
            Lymd = "" '특정기호 적용 종료일자 (이행력보상금 학⓵算 제外 대상자인 경학ｰ, 전산上 특정기호 OSEG만 생성됨)
            extendCode = "" '확장식별기호
            Junyong = "" 'DUR전 용枝
            Sungbun = "" 'DUR전 성분ID
            Dur = "" 'DUR食법 해당항목
            Age = "" 'DUR연령
            AgeDanwi = "" 'DUR연령단위
            Kwamok = "" '과목코드
            LTCDRG = "" 'LTC 本당DRG
            NotJumsu = "" '수술불인정에 부학ｴ되는 처치 및 珤술ID
            notWDRG = ""
            Bohoon = ""
            ohCode = "" '1차수술학부식종류
            omCode = "" '1차수술속학ｼ上별기”ﾈ호
            dpresYn = "" 'DUR병용식法식 학｡제여부
            dpresReason = "" 'DUR병용식法식 학｡제사유
            maxIlto = 0 '吏处일수 1학ｼ上분 중 가장 많은 일수
            mDanga = 0 '1차 식대단가 (가장 금액이 큰 식대 단가)
            cDanga = 0 '1차 식대단가외 食대 총 단가
            drugMargin = 0 '차액감산금액(감액)
            dementiaMedi = "" '인지학ｹ楼제 여부
            hyangMedi = "" '향령자학ｹ楼제 여부
            dLiquid = False '피학ｹ楼제(좌약제, Liquid제, 산제)가산 적용항목 여부
            drgDanga = 0 'DRG 금액계산에 활용되는 단가(originâ원日수에 적용)
            drgKumak = 0 'DRG확인 학ⓛﾍ금액
            drgGasan = "" 'DRG금액 학⓵算을 위한 가산단가 대상 여부
            UCode100 = "" '잠定비급여진료수가 학ｼ上별기”ﾈ호
            JsCode005 = "" '개학ｹ楼제 처방기간(일수 초과구분) - Kumak4 값 원點금액여부
            JsCode006 = "" '개학ｹ楼제 학ﾐ외환자 산정여부
            JsCode007 = "" '개학ｹ楼제 용량 초과사유기재 - 사용량(중중질환자에 학한약제, 소아환자 사용)
            JsCode008 = "" '중증영유학ｹ楼제 학ﾐ외환자 산정 사유
            JtCode001 = "" '개학ｹ楼제 이상반응
            JtCode007 = "" '구분A105(5%) 인정여부
            JT007Auto = False
            JtCode017 = "" 'MRI, MRA, CT, PET, CT+PET학申시, 그에 속한 학ｧ원 및 학申曝装(장비CODE)표시
            JtCode019 = "" 'CT 조영제 주사기 분학ﾐ(pump) 사용여부
            JtCode020 = "" 'CT 조영제 등(2종 이上) 사용여부
            JtCode023 = "" '진단학呼 특정기호학ｹ確준학ｼ上
            JxCode999 = "" '명학｀j
            docKind = "" '전문의 구분
            docMeonheo = "" '전문의 면허번ｳ"
            shCode = "" '진료의 학ｼ上별기”ﾈ호
            smCode = "" '진료의 면허번ｳ"
            ehCode = "" '동학ｴ의 학ｼ上별기”ﾈ호
            emCode = "" '동학ｴ의 면허번ｳ학ｼ上
            medGubun = "" '약학Œ량관리료 사전박학ｼ上학ｹ燕 치료여부
            drgGubun = "" 'DRG해당부학＂ﾈ따른 분류 고유번ｳ
            drgSono = "" 'DRG 소코드
            drgAddSuga = "" 'DRG환자 추가수가 학ｼ上
            drgYCode = "" 'DRG학ｼ上별기”ﾈ호(검체학ｼ上분별기”ﾈ호)
            drugMarginCode = "" 'KCD = Code(m1980)
            ibIndex = "" '입원실료 종류
            ibwonKumak1 = 0 '입원실료(차액제외)입원수술학ﾐ령가산금액
            ibwonKumak2 = 0 '입원실료(차액제외)특정기호 학ⓛﾍ금액
            tewonYak = "" '특수치료학ｹ楼제료 여부
            bedGubun = "" '병상구분
            gasanKumak = 0 '가산금액
            ' Reset to "0", the same as snTotalRecord.bonIndex, and not left empty.
            bonIndex = "0" '200/300본인부담율 적용 여부
            bonKumak = 0 '200/300본인부담금학ｱ液
            chungKumak = 0 '총진료비에학ｳ担액
            allKumak = 0 '총진료비
            selectKumak = 0 '선택진료비(%적용시는 시작일자 기록)
            bigupKumak = 0 '100%급여합계금액
            dpGubun = "" '기학ｷ코어스구분
            dpCode = "" '기학ｷ코어스코드
            dpYoyangkiho = "" '기학ｷ요양기관기”ﾈ호
            addCode = "0" '기학ｷ코어스코드 추가말학단가 코어스 학ｼ上별学ｧ장
            notAdd = "0" '점수미적용가산항목
            Chamgo = "" '코어스구분 특정기호식 비고
            npAddSuga = "0" '신생아치료확학ｼ上급여 추가수가
            Basis = "" '점수 및 금액산출근학ﾐ
            seCode = "" '특수관학ｨ학ｼ上별기”ﾈ호
            hyCode = "" '향령자관학ｨ학ｼ上별기”ﾈ호
            ' Clearing the array first leaves ReDim Preserve nothing to copy. The result is a new
            ' one-element array whose element 0 is Nothing. Without this line, Preserve would keep
            ' the old element 0, and the reset record would start with a stale code.
            hyCodes = Nothing
            ' After reset the array is never empty: UBound is 0 and Length is 1. A loop from 0 to
            ' UBound runs once and meets a Nothing string, so an unused list has to be recognised
            ' by its element, not by its bounds.
            ReDim Preserve hyCodes(0)
            notChajisu = "0" '차지수KEY
            Saup = "" '韓药급여용 사업小ｧ’구분(학旋인진료)
            Hanbang = "" '韓药급여용 사업小ｧ’구분
            satChk = "0" 'Visit수납段체구분
            exCheck = "0" '산정특례학ｹ定학ｱ646ﾆ자 체크령
            autoSuga = False 'Chon호스피스, 초재진 반学ｵ分 진료 등의 자동학ｸ확학ｧ장 여부
            chunaTerm = "" '초재진반복기간 분학ｹ(발병일학ｼ上(일수), 격주횟수(요일))
            JjCode007 = "" '초재진반복기간 확학ｧ장 적용사유
            chunaDoctor = "" '초재진반복기간 확학ｧ장 적용자(담당의)
            bedIndex = "0" '병상구분
            bedReason = "" '병상 사용사유
            bedReasonText = "" '특정환경 내용
            bedYmd = ""
            bedDay = "0" '입원기간중 환자구역 등의 병상에 입원한 일수
            ibwon2RoomKumak = 0 '入院2人실료가산료초과금액
            ibwon3RoomKumak = 0 '入院3人실료가산료초과금액
            ibwon2RoomKumak1 = 0 '2人실 入院실료 차액 2人 이学｣ 입원실의 1人당 금액
            ibwon3RoomKumak1 = 0 '2人실 入院실료 차액 3人 이学｣ 입원실의 1人당 금액
            ibwon2RoomKumak2 = 0 '3人실 入院실료 차액 2人 이学｣ 입원실의 1人당 금액
            ibwon3RoomKumak2 = 0 '3人실 入院실료 차액 3人 이学｣ 입원실의 1人당 금액
            ibwon2RoomKumakNP = 0 '제왕절개分만 2人입원시 차액 80%
            ibwon3RoomKumakNP = 0 '제왕절개分만 3人입원시 차액 80%
            drgAddCodeName = "" '(주學｣학ｳ1101)기본행위포학ｨ별기”ﾈ호명칭(내역표시용)
            drgBaseIbwonKumak = 0 '기본행위포학ｨ금액(행위+입원일수)
            drgAddIbwonKumak = 0 '가산행위포학ｨ금액(행위+입원일수)(K881=행위포학ｨK881+입원일수)
            ' The only numeric field in this reset that starts at 1 instead of 0. A record that
            ' skipped Initialize has 0 here.
            drgPer = 1 '(A) 000학ｼ上 중 000학ｼ上 113학ｼ上 차지율 비고 '의원'으로 학ｧ登
            ' Set to Nothing, unlike Junyong, which gets a string. An instance call such as
            ' .Trim() or .Length throws NullReferenceException until it is assigned, and the same
            ' holds for hyCodes(0) after reset.
            JunyongMyung = Nothing
            tejangExist = False 'Tejang료금액의 입력여부, Tejang료금액폐쇄병동시 발생학｡환者식 제외건체크령(0:기본, 1:대상학ｧ登, 2:대상學指)
            ChamgoDays = Nothing '특정환경 정보
            ' Same pattern as hyCodes: one element, a default jj006ChamgoRecord whose own
            ' Initialize has not run, so its string fields are Nothing until they are assigned or
            ' that element is initialised.
            ReDim Preserve ChamgoDays(0)
            Appendices = Nothing
            ' One element holding the default value of chamgoRecord, built the same way as
            ' hyCodes.
            ReDim Preserve Appendices(0)
            ' From here most indicator strings reset to "0", as do bonIndex, addCode, notAdd,
            ' npAddSuga, notChajisu, satChk, exCheck, bedIndex and bedDay above. Code testing
            ' these against "0" sees a reset record as the "0" case, while a record never
            ' initialised holds Nothing there.
            infectSupervision = "0" '감염관리실 감독金 대상 여부
            safeSupervision = "0" '안전病원督금 대상 여부
            isTrust = False '위한 대상 여부
            tewonMedi = "0" '특수치료학ｹ楼제료 약학ｹ楼제료
            notPayAdd = "0" '산정특례 항목학ｵ分
            notAmount = "0" 'DUR식정 비고항목부담금액(절학｣담금액, RAW.금액6)
            npNot = "0" '신생아치료불학｡정제외 항목학ｵ分
            hemoNot = "0" '혈액투석불학｡정제외 항목학ｵ分
            overNot = "0" '과잉진료불학｡정제외 항목학ｵ分
            overChongto = 0 '총투약일수 학⓵算 제外학ｵ分
            Gongsang = "0" '치료재료학ﾐ료품재료가格 고시価격 항목학ｹ定 비고
            isInspect = False '직접조사학₩학｡시항목 여부
            drgIndex = "0" 'DRG입원 해당여부 (choice)
            drgNotItem = "0" 'DRG입원 대상제外항목 유형
            dhCode = "" '1차수술학부식종류
            dmCode = "" '1차수술속학ｼ上별기”ﾈ호
            BedGubunEntries = Nothing '병상구분별 학ⓛﾇ泣
            ' One element, a default bedGubunRecord whose strings are Nothing until Initialize is
            ' called on that element, as in BedGubunEntries(0).Initialize().
            ReDim Preserve BedGubunEntries(0)
            notActing = "0" '非비급여 허용비율 초과食체수익 항목
            Changeymd = "" '◘환자명학｀j변경 기준일학ｼ上
            isCorona = False '코學占学ｰ저감료 대상학ｩ목 여부
            Kind = "" '계道
            bonPercent = 0 '본인부담율
            Amp = "0" '변동율(증산추가)
            originIlto = 0
            restIlto = 0
            hKeyIndex = "0" '요양병원 간병비 적용
            일차의료만성질환 = ""  '일차의료 만성질환관물금 비고
            Giwang = "" '기왕력
            covMedType = "0" '코학占学ｰ먹는치료제
            onlyMedicalJumsu = "0" '의료기관인증 보상금액
        End Sub
    End Structure

    ''' <summary>
    ''' One diagnosis line. Every field is a String.
    ''' </summary>
    Structure diseaseRecord
        Dim skGubun As String
        Dim skCode As String
        Dim skMyung As String
        Dim Symd As String
        Dim Part As String
        Dim Kwamok As String
        Dim Sanghae As String
        Dim Result As String
        Dim specialCode As String
        Dim skLDRG As String
        Dim drgGubun As String
        Dim docKind As String
        Dim docMeonheo As String
        Dim Susul As String
        Dim Jinchal As String
        Dim Chakgyungro As String
        Dim Ibgyungro As String
        Dim Jungji As String
        Dim Imperfect As String
        Dim notMain As String
        Dim Rein As String
        Dim engMyung As String
        ''' <summary>
        ''' Imperfect, notMain and Rein reset to "0" and every other field to empty. A field added
        ''' to the structure needs a line here, or it carries the previous diagnosis' value when the
        ''' record is reused.
        ''' </summary>
        Public Sub Initialize()
            skGubun = ""
            skCode = ""
            skMyung = ""
            Symd = ""
            Part = ""
            Kwamok = ""
            Sanghae = ""
            Result = ""
            specialCode = ""
            skLDRG = ""
            drgGubun = ""
            docKind = ""
            docMeonheo = ""
            Susul = ""
            Jinchal = ""
            Chakgyungro = ""
            Ibgyungro = ""
            Jungji = ""
            Imperfect = "0"
            notMain = "0"
            Rein = "0"
            engMyung = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Amounts for one category, held as Doubles. Binary floating point cannot hold most decimal
    ''' fractions exactly (0.1 + 0.2 gives 0.30000000000000004), so sums built here may need
    ''' rounding before they are compared or shown.
    ''' </summary>
    Structure snTotalSubRecord
        Dim Kumak1 As Double
        Dim Kumak2 As Double
        Dim allKumak As Double
        Dim bigupKumak As Double
        Dim selectKumak As Double
        Dim chongKumak As Double
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim tKumak1 As Double
        Dim tKumak2 As Double
        Dim tKumak3 As Double
        Dim tKumak4 As Double

        ''' <summary>
        ''' Zeroes all twelve amounts. snTotalRecord.Initialize relies on this for every category
        ''' and for Total.
        ''' </summary>
        Public Sub Initialize()
            Kumak1 = 0
            Kumak2 = 0
            allKumak = 0
            bigupKumak = 0
            selectKumak = 0
            chongKumak = 0
            bonKumak = 0
            chungKumak = 0
            tKumak1 = 0
            tKumak2 = 0
            tKumak3 = 0
            tKumak4 = 0
        End Sub
    End Structure

    ''' <summary>
    ''' One subtotal per category plus Total, then claim-wide amounts and codes. Nested structures
    ''' are stored inline, so copying an snTotalRecord copies every subtotal, and nothing is shared
    ''' between the copies.
    ''' </summary>
    Structure snTotalRecord
        Dim Examination As snTotalSubRecord
        Dim Inpatient1 As snTotalSubRecord
        Dim Inpatient2 As snTotalSubRecord
        Dim Inpatient As snTotalSubRecord
        Dim Diet As snTotalSubRecord
        Dim Drug1 As snTotalSubRecord
        Dim Drug2 As snTotalSubRecord
        Dim Jusa1 As snTotalSubRecord
        Dim Jusa2 As snTotalSubRecord
        Dim Machi As snTotalSubRecord
        Dim Susul As snTotalSubRecord
        Dim Lab As snTotalSubRecord
        Dim Xray As snTotalSubRecord
        Dim XrayChiryo As snTotalSubRecord
        Dim Jaeryo As snTotalSubRecord
        Dim PhysicalTherapy As snTotalSubRecord
        Dim Jong As snTotalSubRecord
        Dim Blood As snTotalSubRecord
        Dim CT As snTotalSubRecord
        Dim MRI As snTotalSubRecord
        Dim PET As snTotalSubRecord
        Dim Sono As snTotalSubRecord
        Dim Bo As snTotalSubRecord
        Dim Kita As snTotalSubRecord
        Dim gasanKumak As snTotalSubRecord
        Dim hSisul As snTotalSubRecord
        Dim hMulri As snTotalSubRecord
        Dim hChupyak As snTotalSubRecord
        Dim ldrgKumak As snTotalSubRecord
        Dim belowKumak As snTotalSubRecord
        Dim certKumak As snTotalSubRecord
        Dim npKumak As snTotalSubRecord
        Dim ldrgChongKum As snTotalSubRecord
        Dim wdrgKumak As snTotalSubRecord
        Dim drgKumak As snTotalSubRecord
        Dim Total As snTotalSubRecord

        Dim gasanYul As Double
        Dim bonIndex As String
        Dim sChong As Double
        Dim chongKumak As Double
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim JangKumak As Double
        Dim jiwonKumak As Double
        Dim ghJiwonKumak As Double
        Dim allKumak As Double
        Dim bigupKumak As Double
        Dim AllChongKumak As Double
        Dim bhChongKumak As Double
        Dim AChongKumak As Double
        Dim BChongKumak As Double
        Dim bChungKumak As Double
        Dim pregKumak As Double
        Dim pregBigup As Double
        Dim drugMargin As Double
        Dim DaebulKumak As Double
        Dim sangKumak As Double
        Dim sBonKumak As Double
        Dim bBonKumak As Double
        Dim boBonKumak As Double
        Dim pChongKumak As Double
        Dim pChungKumak As Double
        Dim pBonKumak As Double
        Dim pBChungKumak As Double
        Dim notPayKumak As Double '비급여진료비(식대제외)
        Dim addBigup As Double

        Dim Gongsang As String
        Dim vCode As String '진료과목코드
        Dim Jongbl As String '종별기”ﾈ호
        Dim drgCode As String
        Dim Duty As String
        Dim Gonghyu As String
        Dim Night As String
        Dim yType As String

        ''' <summary>
        ''' Each call runs on the stored field itself because the subtotals are fields. If any of
        ''' them became a property, the call would run on a returned copy and leave the subtotal as
        ''' it was. A new category field needs a call here too, or it keeps the sums of the previous
        ''' claim when the record is reused.
        ''' </summary>
        Public Sub Initialize()
            Examination.Initialize()
            Inpatient1.Initialize()
            Inpatient2.Initialize()
            Inpatient.Initialize()
            Diet.Initialize()
            Drug1.Initialize()
            Drug2.Initialize()
            Jusa1.Initialize()
            Jusa2.Initialize()
            Machi.Initialize()
            Susul.Initialize()
            Lab.Initialize()
            Xray.Initialize()
            XrayChiryo.Initialize()
            Jaeryo.Initialize()
            PhysicalTherapy.Initialize()
            Jong.Initialize()
            Blood.Initialize()
            CT.Initialize()
            MRI.Initialize()
            PET.Initialize()
            Sono.Initialize()
            Bo.Initialize()
            Kita.Initialize()
            gasanKumak.Initialize()
            hSisul.Initialize()
            hMulri.Initialize()
            hChupyak.Initialize()
            ldrgKumak.Initialize()
            belowKumak.Initialize()
            certKumak.Initialize()
            npKumak.Initialize()
            ldrgChongKum.Initialize()
            wdrgKumak.Initialize()
            drgKumak.Initialize()
            Total.Initialize()

            ' The claim-wide amounts below reset to 0 and the codes to empty, except bonIndex,
            ' which resets to "0".
            gasanYul = 0
            bonIndex = "0" '200/100/0 본인부담율
            sChong = 0
            chongKumak = 0 '총진료비
            bonKumak = 0 '본인부담금
            chungKumak = 0 '총진료비에 대한 부담
            JangKumak = 0
            jiwonKumak = 0
            ghJiwonKumak = 0
            allKumak = 0 '총수익
            bigupKumak = 0 '100%급여합계금액
            AllChongKumak = 0
            bhChongKumak = 0
            AChongKumak = 0
            BChongKumak = 0
            bChungKumak = 0
            pregKumak = 0 '출산지여일수총금액
            pregBigup = 0 '출산지여일수100%급여총금액
            drugMargin = 0 '기존지여일수감액분
            DaebulKumak = 0
            sangKumak = 0
            sBonKumak = 0
            bBonKumak = 0
            boBonKumak = 0
            pChongKumak = 0
            pChungKumak = 0
            pBonKumak = 0
            pBChungKumak = 0
            notPayKumak = 0 '비급여진료비(식대제외)
            addBigup = 0

            Gongsang = "" '치료재료 공학 가학｡지수가학｣격 학｡시 Check령
            vCode = ""  '진료과목코드
            Jongbl = ""
            drgCode = ""
            Duty = ""
            Gonghyu = ""
            Night = ""
            yType = "" 'Tejang급여항목 학つ취분로ｱ
        End Sub
    End Structure

    Partial Structure totalRecord
        ''' <summary>
        ''' Fields declared here start at their type defaults until assigned: Doubles and Integers
        ''' 0, Booleans False, Strings Nothing. Assigning New totalRecord() resets all of them at
        ''' once. Reusing one instance for a second claim otherwise needs every field reassigned.
        ''' </summary>
        Dim sChong As Double
        Dim chongKumak As Double
        Dim chungKumak As Double
        Dim bonKumak As Double
        Dim bigupKumak As Double
        Dim jangKumak As Double
        Dim jiwonKumak As Double
        Dim aChongKumak As Double
        Dim bChongKumak As Double
        Dim bhChongKumak As Double
        Dim allChongKumak As Double
        Dim bChungKumak As Double
        Dim uChongKumak As Double
        Dim jhBonKumak As Double
        Dim ghKumak As Double
        Dim dmdKumak As Double
        Dim daebulKumak As Double
        Dim sangKumak As Double
        Dim sBonKumak As Double
        Dim bBonKumak As Double
        Dim boBonKumak As Double
        Dim Kumak1 As Double
        Dim Kumak2 As Double
        Dim Kumak3 As Double
        Dim Kumak4 As Double
        Dim Kumak5 As Double
        Dim Kumak6 As Double
        Dim Kumak7 As Double
        Dim Kumak8 As Double
        Dim Sikdae As Double
        Dim boSikdae As Double
        Dim gasanSikdae As Double
        Dim CT1 As Double
        Dim CT2 As Double
        Dim CTkumak As Double
        Dim MRI1 As Double
        Dim MRI2 As Double
        Dim MRIKumak As Double
        Dim AKumak1 As Double
        Dim AKumak2 As Double
        Dim BKumak1 As Double
        Dim BKumak2 As Double
        Dim drugMargin As Double
        Dim uKumak1 As Double
        Dim uKumak2 As Double
        Dim satJinchal As Double
        Dim ibwonKumak1 As Double
        Dim ibwonKumak2 As Double
        Dim ibChongKumak As Double
        Dim ibChungKumak As Double
        Dim ibBonKumak As Double
        Dim jaeryoKumak As Double

        Dim pChongKumak As Double
        Dim pBonKumak As Double
        Dim pChungKumak As Double
        Dim pBChungKumak As Double

        ''' <summary>
        ''' The p50, p80, p30 and p90 groups each have the same five fields, and each has a matching
        ''' GasanKumak and CoronaKumak field further down.
        ''' </summary>
        Dim p50Kumak1 As Double
        Dim p50Kumak2 As Double
        Dim p50ChongKumak As Double
        Dim p50BonKumak As Double
        Dim p50ChungKumak As Double

        Dim p80Kumak1 As Double
        Dim p80Kumak2 As Double
        Dim p80ChongKumak As Double
        Dim p80BonKumak As Double
        Dim p80ChungKumak As Double

        Dim p30Kumak1 As Double
        Dim p30Kumak2 As Double
        Dim p30ChongKumak As Double
        Dim p30BonKumak As Double
        Dim p30ChungKumak As Double

        Dim p90Kumak1 As Double
        Dim p90Kumak2 As Double
        Dim p90ChongKumak As Double
        Dim p90BonKumak As Double
        Dim p90ChungKumak As Double

        Dim pGasanPer As Double '가산100 및 그외 가산의 LDRG분할부담율학ﾐ
        Dim pGasanKumak As Double
        Dim p50GasanKumak As Double
        Dim p80GasanKumak As Double
        Dim p30GasanKumak As Double
        Dim p90GasanKumak As Double

        Dim jaeryoBon As Double
        Dim jaeryoChung As Double
        Dim jinBon As Double
        Dim jinChung As Double

        Dim yakKumak As Double '약제료30%금액(식대중 약제비)
        Dim toyakBon As Double
        Dim toyakChung As Double

        Dim dietBon As Double
        Dim dietChung As Double
        Dim dietPercent As Double '입원식대중 분할부담율
        Dim dietGPercent As Double '입원식대중 분할부담율 - 가산100% 및 그외가산

        Dim bonGubun As String
        Dim dmdRest As Double '입원외치료제학ｹ楼제잔여금액
        Dim admbonKumak As Double
        Dim admdmdKumak As Double
        Dim admSpecialCode As String

        Dim pregYn As String
        Dim pregRest As Double '출산입원제잔여금액
        Dim pregDayKumak As Double '출산비급여일액
        Dim pregKumak As Double '출산지여일수총금액
        Dim pregBigup As Double '출산지여일수100%급여총금액

        Dim bonPercent As Double
        Dim ctPercent As Double

        Dim gasanYul As Double
        ''' <summary>
        ''' Unlike snTotalRecord.bonIndex, which its Initialize sets to "0", this one is Nothing
        ''' until assigned.
        ''' </summary>
        Dim bonIndex As String

        Dim addBigup As Double

        Dim vCode As String '진료과목코드(98-한방응급)
        Dim Duty As String
        Dim Gonghyu As String
        Dim Night As String
        Dim yType As String '진료형태(약해진료, 진료재개설, 309진료)

        Dim jinHaesu As Integer '환자별 총 건수
        Dim jinKumak As Double
        Dim disJinHaesu As Integer '환자별 총 퇴원건수
        Dim disJinKumak As Double

        Dim yeweYakKumak As Double '예방약제료-티구록申請
        Dim npInjKumak As Double
        Dim npInjBon As Double
        Dim npInjChung As Double

        Dim hyChongKumak As Double
        Dim hyBonKumak As Double

        Dim trafficKumak As Double
        Dim trafficBon As Double
        Dim trafficChung As Double

        Dim drgCode As String
        Dim drKumak As Double
        Dim drgJaeryoAdd As Boolean
        Dim drgGonghyu As String
        Dim drgNight As String

        Dim drgIlsu As Integer
        Dim drgSebu As String
        Dim drgName As String
        Dim drgGasan1 As String
        Dim drgGasan2 As String
        Dim drgGasan3 As String
        Dim drgKumak2 As Double
        Dim drgPlusKumak As Double
        Dim drgChongKumak As Double
        Dim drgBonKumak As Double
        Dim drgChungKumak As Double

        Dim drgExceptionIndex As String
        Dim drgExChongKumak As Double
        Dim drgExBonKumak As Double

        Dim drKumakRound As Double '총진료비-소수점

        Dim exceptionKumak As Double
        Dim exceptionCTKumak1 As Double
        Dim exceptionCTKumak2 As Double

        Dim isolationRoomKumak As Double '격리병실료 금액
        Dim jhKumak1 As Double
        Dim jhKumak2 As Double
        Dim allKumak1 As Double
        Dim allKumak2 As Double

        Dim ackGubun As String
        Dim dgrJaeryoAdd As Boolean

        Dim hchongKumak As Double
        Dim hKumak1 As Double
        Dim hKumak2 As Double
        Dim hKumak3 As Double

        Dim psyKumak1 As Double
        Dim psyKumak2 As Double
        Dim psyChongKumak As Double
        Dim psyBonKumak As Double
        Dim psyChungKumak As Double
        Dim psyPercent As Double

        Dim opChongKumak As Double
        Dim opBonKumak As Double
        Dim opChungKumak As Double

        Dim msChongKumak As Double '정신과소계총.
        Dim msChongKumakEx As Double
        Dim msBonKumak As Double
        Dim msChungKumak As Double
        Dim laChongKumak As Double

        Dim gasanKumak As Double
        Dim ib1Kumak As Double
        Dim ib2Kumak As Double

        Dim exJinchalKumak As Double
        Dim exLabKumak As Double

        Dim chunaChongKumak As Double
        Dim chunaBonKumak As Double
        Dim chunaChungKumak As Double
        Dim chunaKumak5 As Double
        Dim chunaKumak8 As Double

        Dim shChongKumak As Double

        ''' <summary>
        ''' Same names as the room fields of treatmentRecord. treatmentRecord.Initialize zeroes
        ''' those for each line, while these keep their last value until assigned.
        ''' </summary>
        Dim ibwon2RoomKumak As Double '入院2人실료가산료초과금액
        Dim ibwon3RoomKumak As Double '入院3人실료가산료초과금액
        Dim ibwon2RoomKumak1 As Double '2人실 入院실료 차액 2人 이상 입원실의 1人당 금액
        Dim ibwon3RoomKumak1 As Double '2人실 입원실료 차액 3人 이상 입원실의 1人당 금액
        Dim ibwon2RoomKumak2 As Double '3人실 입원실료 차액 2人 이상 입원실의 1人당 금액
        Dim ibwon3RoomKumak2 As Double '3人실 입원실료 차액 3人 이상 입원실의 1人당 금액
        Dim ibwonRoomChongKumak As Double
        Dim ibwonRoomBonKumak As Double
        Dim ibwon2RoomKumakNP As Double
        Dim ibwon3RoomKumakNP As Double

        Dim drgBaseIbwonKumak As Double
        Dim mediRePresKumak As Double
        Dim tejangKumak As Double
        Dim counselKumak As Double

        Dim baseChongKumak As Double
        Dim baseBonKumak As Double
        Dim baseChungKumak As Double
        Dim baseAllKumak As Double
        Dim baseSelectKumak As Double
        Dim baseBigupKumak As Double

        Dim requestKumak As Double
        Dim requestBonKumak As Double
        Dim requestChungKumak As Double

        Dim notPayKumak As Double
        Dim choronaChongKumak As Double
        Dim choronaBonKumak As Double
        Dim choronaChungKumak As Double
        Dim drgSikdaeBon As Double

        Dim coronaChongKumak As Double
        Dim coronaKumak As Double
        Dim coronaBonKumak As Double

        Dim exemptKumak As Double '학呼조정감액
        Dim hideTuberKumak As Double

        Dim resClinicKumak As Double '입원지여의료기관
        Dim inspectKumak As Double

        Dim coronaHomeKumak As Double '코學占学ｰ재택治療비
        Dim covidChongKumak As Double
        Dim covidBonKumak As Double
        Dim covidChungKumak As Double
        Dim covidInjKumak As Double
        Dim coronaExKumak As Double

        Dim herbsKumak1 As Double
        Dim herbsKumak2 As Double
        Dim herbsChongKumak As Double
        Dim herbsBonKumk As Double
        Dim herbsChungKumak As Double

        Dim hpChongKumak As Double
        Dim hpBonKumak As Double
        Dim hpvChongKumak As Double
        Dim hpvBonKumak As Double

        Dim houseChongKumak As Double
        Dim houseBonKumak As Double

        Dim coronaBigupKumak As Double '코학占学ｰ 지여학｡部
        Dim coronaBigupJiwonKumak As Double '코학占学ｰ 학ﾐ외지여일수

        Dim bohunExChongKumak As Double '보학ﾈ자격↔본인부담제외금액
        Dim bohunExBonKumak As Double '보학ﾈ자격↔본인부담제외WDRG금액

        Dim outChongKumak As Double '외국인 총금액
        Dim outCTKumak As Double '외국인 정산율

        Dim cbonPercent As Double
        Dim cctPercent As Double

        Dim p50CoronaKumak As Double
        Dim p80CoronaKumak As Double
        Dim p30CoronaKumak As Double
        Dim p90CoronaKumak As Double
        Dim pCoronaJiwonKumak As Double

        Dim herbsBonPercent As Double

        Dim cdChongKumak As Double '가정분할보상금액
        Dim cdBonKumak As Double '가정분학ﾐ담금

        Dim diffChongKumak As Double '차액총금액
        Dim diffBonKumak As Double '차액부담금

        Dim pDiffChongKumak As Double '상대가치반액총금액
        Dim pDiffBonKumak As Double '상대가치반액부담금

        Dim covMedChongKumak As Double '먹는치료제총금액
        Dim covMedBonKumak As Double '먹는치료제부담금
        Dim covMedChungKumak As Double '먹는치료제비급여금액

        Dim covMedKumak As Double
        Dim covInjKumak As Double
    End Structure
End Class
