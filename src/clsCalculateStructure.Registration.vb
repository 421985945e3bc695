' Declares value-type record structures nested in clsCalculateStructure. Each is a flat set of
' Double, Integer, Long and String members, and all but jcRecord have a Sub Initialize that sets
' each member it names to a fixed default. A plain Dim of one of these structures leaves numeric
' members at zero and String members at Nothing. Initialize swaps those Nothing strings for empty
' strings, except a few members that it seeds with "0". Assigning one record variable to another
' copies every member, so changing the copy leaves the source alone. Call Initialize on the
' variable itself (a local, field or array element): through a property or a List(Of T) indexer it
' only resets a temporary copy.
Option Strict Off
Option Explicit On

Partial Public Class clsCalculateStructure

    Partial Structure wjRecord '//ja30m1
        ''' <summary>
        ''' Sets Auto and ptSeq to zero, Pregnant to "0" and every other named member to an empty
        ''' string. After this call, string comparisons and Length checks on these members work
        ''' without a Nothing test. A member declared on wjRecord but not listed here keeps whatever
        ''' value it had before the call.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            Chart = ""
            Suname = ""
            cSuname = ""
            Jumin = ""
            Tel = ""
            Post = ""
            Bunji = ""
            Gongje = ""
            Fymd = ""
            Lymd = ""
            Chamgo = ""
            Rtf = ""
            Kwamok = ""
            Jinchal = ""
            pDoctor = ""
            Xray = ""
            ibDC = ""
            weDC = ""
            Mansung = ""
            USERNAME = ""
            hpTel = ""
            Email = ""
            Hanbang = ""
            MiscText1 = ""
            MiscText2 = ""
            MiscText3 = ""
            Um = ""
            Black = ""
            Memo = ""
            Wekuk = ""
            birthDay = ""
            MiscText4 = ""
            MiscText5 = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            ' With Option Strict Off this assignment compiles whether ptSeq is numeric or String;
            ' if it is a String, the 0 is converted and stored as "0".
            ptSeq = 0
            Juso = ""
            Etc9 = ""
            Etc10 = ""
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
            encType = ""
            Sex = ""
            bigupChk = ""
            Marry = ""
            motherJumin = ""
            motherName = ""
            ' Pregnant is the only text member here whose default is "0" rather than empty. On a
            ' freshly initialized record, Pregnant = "0" is True and Pregnant = "" is False.
            Pregnant = "0"
            HpNo = ""
            MediHomeNoSend = ""
            Etc20 = ""
            Etc21 = ""
            Etc22 = ""
            Etc23 = ""
            Etc24 = ""
            Etc25 = ""
            patientIndex = ""
        End Sub
    End Structure

    ''' <summary>
    ''' A flat record whose only non-String members are Auto and wjAuto. Its String members include
    ''' the acceptNO and vouchNO pair and the Etc1 to Etc5 run.
    ''' </summary>
    Structure bhRecord '//ja31m1
        ''' <summary>
        ''' A Double holds whole numbers exactly only up to 9,007,199,254,740,992 (2^53). Past that,
        ''' adjacent integers such as 2^53 and 2^53 + 1 store as the same value, so equality checks
        ''' on Auto would treat them as one.
        ''' </summary>
        Dim Auto As Double
        Dim wjAuto As Double
        Dim Chart As String
        Dim Chymd As String
        Dim Yuhyung As String
        Dim saupKiho As String
        Dim Kwange As String
        Dim Piboname As String
        Dim Pibojumin As String
        Dim Jungno As String
        Dim Jongbl As String
        Dim Upchemyung As String
        Dim Sungkiho As String
        Dim Sagoymd As String
        Dim Okymd As String
        Dim USERNAME As String
        Dim acceptNO As String '//accept_no
        Dim vouchNO As String '//vouch_no
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim encType As String
        ''' <summary>
        ''' Resets both Double members to zero and every String to empty. Unlike ittRecord, itRecord
        ''' or bshRecord, no member of bhRecord is seeded with "0", so a fresh bhRecord never
        ''' compares equal to "0" on any String member.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            wjAuto = 0
            Chart = ""
            Chymd = ""
            Yuhyung = ""
            saupKiho = ""
            Kwange = ""
            Piboname = ""
            Pibojumin = ""
            Jungno = ""
            Jongbl = ""
            Upchemyung = ""
            Sungkiho = ""
            Sagoymd = ""
            Okymd = ""
            USERNAME = ""
            acceptNO = ""
            vouchNO = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            encType = ""
        End Sub
    End Structure

    ''' <summary>
    ''' The largest record in this file. It mixes the Double members itAuto, chAuto, bshAuto,
    ''' DaebulKumak and sangKumak with Integer members such as LDRGIlsu, Ibwonilsu and bedGradeIlsu,
    ''' and a long run of Strings including It6 to It30 and itEtc1 to itEtc10. Copying into it from
    ''' another record is member by member, so each member needs its own assignment.
    ''' </summary>
    Structure ittRecord '//ja903m
        Dim itAuto As Double
        Dim chAuto As Double
        Dim bshAuto As Double
        Dim Chart As String
        Dim Yuhyung As String
        Dim FIbymd As String
        Dim Ibymd As String
        Dim Saup As String
        Dim Jinchal As String
        Dim Ibtime As String
        Dim Chungymd As String
        Dim Teymd As String '//1-10-02
        Dim Tetime As String
        Dim Chojae As String
        Dim Gubun As String
        ''' <summary>
        ''' Toyakilsu is a String here, while the same-named member is Long in ichRecord and Integer
        ''' in careSupplyRecord. Under Option Strict Off, assigning this value to either converts at
        ''' run time: "12" becomes 12, but an empty string or non-numeric text throws
        ''' InvalidCastException.
        ''' </summary>
        Dim Toyakilsu As String
        Dim Byungsil As String
        Dim Chamoney As String
        Dim Sikdae As String
        Dim Drgcode As String
        Dim Gongsang As String
        Dim Gongjae As String
        Dim sjHuhyu As String
        Dim Jaboyn As String
        Dim Bscode As String
        Dim Doload As String
        Dim Ibload As String
        Dim Kwamok As String '//1-10-02
        Dim Chamgo As String
        ''' <summary>
        ''' Integer members accept values up to 2,147,483,647. Under Option Strict Off, assigning a
        ''' larger Long or Double compiles, then raises OverflowException when it runs.
        ''' </summary>
        Dim LDRGIlsu As Integer
        Dim Ibwonilsu As Integer
        Dim wDrgIlsu As Integer
        Dim Icuilsu As Integer
        Dim Isoilsu As Integer
        Dim DaebulKumak As Double
        Dim Gongdong As String
        Dim Jongbl As String
        Dim Sang As String
        Dim LDRG As String
        Dim LDRGGubun As String
        Dim LDRGEnd As String
        Dim IbYuhyung As String
        Dim TeYuhyung As String
        Dim TeStay As String
        Dim Ing As String
        Dim Np As String
        Dim Group As String
        Dim sangGubun As String
        ''' <summary>
        ''' Amounts held as Double carry binary rounding: 0.1 + 0.2 evaluates to
        ''' 0.30000000000000004. Round before comparing or displaying totals built from these
        ''' members.
        ''' </summary>
        Dim sangKumak As Double
        Dim TreatmentText1 As String
        Dim TreatmentText2 As String
        Dim TreatmentText3 As String
        Dim TreatmentText4 As String
        Dim TreatmentText5 As String
        Dim It6 As String
        Dim It7 As String
        Dim It8 As String
        Dim It9 As String
        Dim It10 As String
        Dim It11 As String
        Dim It12 As String
        Dim It13 As String
        Dim It14 As String
        Dim It15 As String
        Dim It16 As String
        Dim It17 As String
        Dim It18 As String
        Dim It19 As String
        Dim It20 As String
        Dim It21 As String
        Dim It22 As String
        Dim It23 As String
        Dim It24 As String
        Dim It25 As String
        Dim It26 As String
        Dim It27 As String
        Dim It28 As String
        Dim It29 As String
        Dim It30 As String
        Dim encType As String
        Dim birthDay As String
        Dim Sex As String
        Dim highRisk As String
        Dim itEtc1 As String
        Dim itEtc2 As String
        Dim itEtc3 As String
        Dim itEtc4 As String
        Dim itEtc5 As String
        Dim itEtc6 As String
        Dim itEtc7 As String
        Dim itEtc8 As String
        Dim itEtc9 As String
        Dim itEtc10 As String
        Dim dpCode As String
        Dim Startymd As String
        Dim Endymd As String
        Dim endTime As String
        Dim itTeymd As String
        Dim itTeTime As String
        Dim sanjaeGubun As String
        Dim Duty As String
        Dim wdrgFirstDate As String
        Dim bohunGubun As String
        Dim Restrict As String
        Dim docJinchal As String
        Dim docKind As String
        Dim docMeonheo As String
        Dim Pulv As String
        Dim pState As String
        Dim bedReason As String
        Dim bedReasonText As String
        Dim bedYmd As String
        Dim bedDay As String
        Dim spyGubun As String
        Dim vCode As String
        Dim bsYewe As String
        Dim sjTending As String
        Dim deferBed As String
        Dim bedTime As String
        Dim notDeferBed As String
        Dim bedGradeIlsu As Integer
        Dim Introducer As String
        Dim Etc21 As String
        Dim reInIndex As String
        Dim reInExIndex As String
        Dim ibGubun As String
        Dim teGubun As String
        Dim prevIlsu As Integer
        Dim wIbymd As String
        Dim fwIbymd As String
        Dim wYKiho As String
        Dim Result As String
        Dim lastRoom As String
        Dim lastRoomIlsu As Integer
        ''' <summary>
        ''' Zeros all Double and Integer members and empties most Strings. Nine String members get
        ''' "0" instead: Duty, Restrict, bedDay, bsYewe, deferBed, notDeferBed, reInIndex,
        ''' reInExIndex and lastRoom. Code that tests any of these nine against an empty string will
        ''' not match on a freshly initialized value.
        ''' </summary>
        Sub Initialize()
            itAuto = 0
            chAuto = 0
            bshAuto = 0
            Chart = ""
            Yuhyung = ""
            FIbymd = ""
            Ibymd = ""
            Saup = ""
            Jinchal = ""
            Ibtime = ""
            Chungymd = ""
            Teymd = ""
            Tetime = ""
            Chojae = ""
            Gubun = ""
            Toyakilsu = ""
            Byungsil = ""
            Chamoney = ""
            Sikdae = ""
            Drgcode = ""
            Gongsang = ""
            Gongjae = ""
            sjHuhyu = ""
            Jaboyn = ""
            Bscode = ""
            Doload = ""
            Ibload = ""
            Kwamok = ""
            Chamgo = ""
            LDRGIlsu = 0
            Ibwonilsu = 0
            wDrgIlsu = 0
            Icuilsu = 0
            Isoilsu = 0
            DaebulKumak = 0
            Gongdong = ""
            Jongbl = ""
            Sang = ""
            LDRG = ""
            LDRGGubun = ""
            LDRGEnd = ""
            IbYuhyung = ""
            TeYuhyung = ""
            TeStay = ""
            Ing = ""
            Np = ""
            Group = ""
            sangGubun = ""
            sangKumak = 0
            TreatmentText1 = ""
            TreatmentText2 = ""
            TreatmentText3 = ""
            TreatmentText4 = ""
            TreatmentText5 = ""
            It6 = ""
            It7 = ""
            It8 = ""
            It9 = ""
            It10 = ""
            It11 = ""
            It12 = ""
            It13 = ""
            It14 = ""
            It15 = ""
            It16 = ""
            It17 = ""
            It18 = ""
            It19 = ""
            It20 = ""
            It21 = ""
            It22 = ""
            It23 = ""
            It24 = ""
            It25 = ""
            It26 = ""
            It27 = ""
            It28 = ""
            It29 = ""
            It30 = ""
            encType = ""
            birthDay = ""
            Sex = ""
            highRisk = ""
            itEtc1 = ""
            itEtc2 = ""
            itEtc3 = ""
            itEtc4 = ""
            itEtc5 = ""
            itEtc6 = ""
            itEtc7 = ""
            itEtc8 = ""
            itEtc9 = ""
            itEtc10 = ""
            dpCode = ""
            Startymd = ""
            Endymd = ""
            endTime = ""
            itTeymd = ""
            itTeTime = ""
            sanjaeGubun = ""
            Duty = "0"
            wdrgFirstDate = ""
            bohunGubun = ""
            Restrict = "0"
            docJinchal = ""
            docKind = ""
            docMeonheo = ""
            Pulv = ""
            pState = ""
            bedReason = ""
            bedReasonText = ""
            bedYmd = ""
            ' bedDay is a String seeded with "0", while bedGradeIlsu below is an Integer seeded
            ' with 0. Converting bedDay with CInt gives 0 on a fresh record instead of throwing,
            ' as CInt("") would.
            bedDay = "0"
            spyGubun = ""
            vCode = ""
            bsYewe = "0"
            sjTending = ""
            deferBed = "0"
            bedTime = ""
            notDeferBed = "0"
            bedGradeIlsu = 0
            Introducer = ""
            Etc21 = ""
            ' reInIndex and reInExIndex default to "0" rather than empty, so CInt(reInIndex)
            ' returns 0 on an initialized record. On a value that skipped Initialize the member is
            ' Nothing, and String methods called on it throw NullReferenceException.
            reInIndex = "0"
            reInExIndex = "0"
            ibGubun = ""
            teGubun = ""
            prevIlsu = 0
            wIbymd = ""
            fwIbymd = ""
            wYKiho = ""
            Result = ""
            ' lastRoom starts at "0" here and in ichRecord, so copying it between the two
            ' structures preserves the same default text.
            lastRoom = "0"
            lastRoomIlsu = 0
        End Sub
    End Structure
    ''' <summary>
    ''' Auto and sangKumak are the only Double members and ilsu the only Integer; every other member
    ''' is a String. That includes Age and Ptseq, whose numeric-looking text is never checked or
    ''' converted by this structure.
    ''' </summary>
    Structure itRecord
        Dim Auto As Double
        Dim Chart As String
        Dim Ibymd As String
        Dim IbTime As String
        Dim Saup As String
        Dim Fymd As String
        Dim Jinchal As String
        Dim Chojae As String
        Dim Gubun As String
        Dim Suname As String
        Dim Jumin As String
        Dim Teymd As String
        Dim TeTime As String
        Dim bsCode As String
        Dim Chamoney As String
        Dim Sikdae As String
        Dim doLoad As String
        Dim ibLoad As String
        Dim Chamgo As String
        Dim Gongsang As String
        Dim Gongje As String
        Dim drgCode As String
        Dim teDaegi As String
        Dim Username As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Ing As String
        Dim Np As String
        Dim Group As String
        Dim sangGubun As String
        Dim sangKumak As Double
        Dim MiscText6 As String
        Dim MiscText7 As String
        Dim MiscText8 As String
        Dim MiscText9 As String
        Dim MiscText10 As String
        Dim Dc As String
        Dim inDate As String
        Dim upDate As String
        Dim dcDate As String
        Dim upUser As String
        Dim dcUser As String
        Dim inSign As String
        Dim upSign As String
        Dim dcSign As String
        Dim inCert As String
        Dim upCert As String
        Dim dcCert As String
        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String
        Dim Etc15 As String
        Dim encType As String
        Dim birthDay As String
        Dim Sex As String
        Dim Age As String
        Dim highRisk As String
        Dim Etc16 As String
        Dim Etc17 As String
        Dim Etc18 As String
        Dim Etc19 As String
        Dim Etc20 As String
        Dim GuardianName As String
        Dim GuardianTel As String
        Dim GuardianName2 As String
        Dim GuardianTel2 As String
        Dim Piboname As String
        Dim Tel As String
        Dim hpTel As String
        Dim Post As String
        Dim Juso As String
        Dim wjChamgo As String
        Dim Yuhyung As String
        Dim Jongbl As String
        Dim Kwamok As String
        ''' <summary>
        ''' Ptseq is a String, so ordering or comparing by it is textual: "10" sorts before "9".
        ''' Convert it before using it as a number.
        ''' </summary>
        Dim Ptseq As String
        Dim ilsu As Integer
        Dim Introducer As String
        Dim Etc21 As String
        ''' <summary>
        ''' Seeds Ing, Np and Dc with "0" and resets the rest to empty strings or zero. ittRecord
        ''' resets its own Ing and Np to empty strings instead, so copying a fresh ittRecord's Ing
        ''' into an itRecord changes "0" to "".
        ''' </summary>
        Sub Initialize()
            Auto = 0
            Chart = ""
            Ibymd = ""
            IbTime = ""
            Saup = ""
            Fymd = ""
            Jinchal = ""
            Chojae = ""
            Gubun = ""
            Suname = ""
            Jumin = ""
            Teymd = ""
            TeTime = ""
            bsCode = ""
            Chamoney = ""
            Sikdae = ""
            doLoad = ""
            ibLoad = ""
            Chamgo = ""
            Gongsang = ""
            Gongje = ""
            drgCode = ""
            teDaegi = ""
            Username = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Ing = "0"
            Np = "0"
            Group = ""
            sangGubun = ""
            sangKumak = 0
            MiscText6 = ""
            MiscText7 = ""
            MiscText8 = ""
            MiscText9 = ""
            MiscText10 = ""
            ' Dc starts as "0" here and in bshRecord but as an empty string in ichRecord. A shared
            ' test of Dc = "0" therefore gives different results on freshly initialized values of
            ' these types.
            Dc = "0"
            inDate = ""
            upDate = ""
            dcDate = ""
            upUser = ""
            dcUser = ""
            inSign = ""
            upSign = ""
            dcSign = ""
            inCert = ""
            upCert = ""
            dcCert = ""
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
            encType = ""
            birthDay = ""
            Sex = ""
            Age = ""
            highRisk = ""
            Etc16 = ""
            Etc17 = ""
            Etc18 = ""
            Etc19 = ""
            Etc20 = ""
            GuardianName = ""
            GuardianTel = ""
            GuardianName2 = ""
            GuardianTel2 = ""
            Piboname = ""
            Tel = ""
            hpTel = ""
            Post = ""
            Juso = ""
            wjChamgo = ""
            Yuhyung = ""
            Jongbl = ""
            Kwamok = ""
            Ptseq = ""
            ilsu = 0
            Introducer = ""
            Etc21 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' A record with Auto and itAuto as Double, Sang and bonKumak, and the in/up/dc groups of date,
    ''' user, sign and cert members that bshRecord also carries. Each group is plain Strings, so
    ''' filling one member never fills its partners.
    ''' </summary>
    Structure ichRecord '//ja51m1
        Dim Auto As Double
        Dim itAuto As Double '//itAuto
        Dim Chart As String
        Dim Ibymd As String
        Dim Saup As String
        Dim Yuhyung As String
        Dim Startymd As String
        Dim Endymd As String
        Dim Jabo As String
        Dim Kwamok As String
        Dim Gubun As String
        ''' <summary>
        ''' The only Long member in this file, with a range up to 9,223,372,036,854,775,807. Copying
        ''' it into the Integer ToyakIlsu of careSupplyRecord or message4InRecord throws
        ''' OverflowException above 2,147,483,647.
        ''' </summary>
        Dim ToyakIlsu As Long
        Dim TeTime As String '//teTime
        Dim simChk As String '//simChk
        Dim Etc1 As String
        Dim Etc2 As String ''sijak 수가적용 시작일
        Dim Sang As String
        Dim bonKumak As Double
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String
        Dim Dc As String
        Dim inDate As String
        Dim upDate As String
        Dim dcDate As String
        Dim inUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim inSign As String
        Dim upSign As String
        Dim dcSign As String
        Dim inCert As String
        Dim upCert As String
        Dim dcCert As String
        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String
        Dim Etc15 As String
        Dim lastRoom As String
        ''' <summary>
        ''' Resets every String, Dc included, to empty except lastRoom, which gets "0". Auto,
        ''' itAuto, ToyakIlsu and bonKumak go to zero.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            itAuto = 0
            Chart = ""
            Ibymd = ""
            Saup = ""
            Yuhyung = ""
            Startymd = ""
            Endymd = ""
            Jabo = ""
            Kwamok = ""
            Gubun = ""
            ToyakIlsu = 0
            TeTime = ""
            simChk = ""
            Etc1 = ""
            Etc2 = ""   ''sijak 수가적용 시작일
            Sang = ""
            bonKumak = 0
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""
            Dc = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inSign = ""
            upSign = ""
            dcSign = ""
            inCert = ""
            upCert = ""
            dcCert = ""
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
            lastRoom = "0"
        End Sub
    End Structure
    ''' <summary>
    ''' Auto and itAuto are the only non-String members. Date, user, sign and cert members come in
    ''' in/up/dc sets, and the reqDate/repDate sets have matching req and rep members. Nothing links
    ''' a date to its user or sign, so each must be set separately.
    ''' </summary>
    Structure bshRecord '//ja40m1
        Dim Auto As Double  '//0
        Dim itAuto As Double '//1
        Dim Chart As String '//2
        Dim Ibymd As String '//3
        Dim Ymd As String
        Dim bsCode As String '//4
        Dim Etc1 As String '//5
        Dim Etc2 As String '//6
        Dim Etc3 As String '//7
        Dim Jinchal As String '//8
        Dim Time As String '//9
        Dim Sayu As String '//10
        Dim Dc As String '//11
        Dim inDate As String '//12
        Dim upDate As String '//13
        Dim dcDate As String '//14
        Dim inUser As String '//15
        Dim upUser As String '//16
        Dim dcUser As String '//17
        Dim inSign As String '//18
        Dim upSign As String '//19
        Dim dcSign As String '//20
        Dim inCert As String '//21
        Dim upCert As String '//22
        Dim dcCert As String '//23
        Dim Etc4 As String '//24
        Dim Etc5 As String '//df25
        Dim Gubun As String
        Dim fromJinchal As String
        Dim fromBsCode As String '//2003-02-12
        Dim Status As String '//2008-12-04 상태서버전송3 '20=>11
        Dim Request As String
        Dim Reply As String
        Dim reqDate As String
        Dim repDate As String
        Dim reqUser As String
        Dim repUser As String
        Dim reqSign As String
        Dim repSign As String
        Dim reqCert As String
        Dim repCert As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String
        ''' <summary>
        ''' Dc is the only member seeded with "0". Status, Request, Reply and every other String
        ''' reset to empty, and the two Doubles to zero.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            itAuto = 0
            Chart = ""
            Ibymd = ""
            Ymd = ""
            bsCode = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Jinchal = ""
            Time = ""
            Sayu = ""
            Dc = "0"
            inDate = ""
            upDate = ""
            dcDate = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inSign = ""
            upSign = ""
            dcSign = ""
            inCert = ""
            upCert = ""
            dcCert = ""
            Etc4 = ""
            Etc5 = ""
            Gubun = ""
            fromJinchal = ""
            fromBsCode = ""
            Status = ""
            Request = ""
            Reply = ""
            reqDate = ""
            repDate = ""
            reqUser = ""
            repUser = ""
            reqSign = ""
            repSign = ""
            reqCert = ""
            repCert = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Holds eight Strings and nothing numeric. Every member except Ibymd has a same-named String
    ''' member in careSupplyRecord and message4Record, so its values can be copied across member by
    ''' member without conversion.
    ''' </summary>
    Structure PatientDataForGan
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Suname As String
        Dim Yuhyung As String
        Dim Ymd As String
        Dim Jinchal As String
        Dim Ibymd As String
        ''' <summary>
        ''' Empties all eight Strings. Without this call, a Dim leaves them Nothing, and calls such
        ''' as Chart.Length would throw NullReferenceException.
        ''' </summary>
        Sub Initialize()
            Saup = ""
            Weibgu = ""
            Chart = ""
            Suname = ""
            Yuhyung = ""
            Ymd = ""
            Jinchal = ""
            Ibymd = ""
        End Sub
    End Structure ''ja50m1
    ''' <summary>
    ''' Apart from SupplyInstitutionCode1 and SupplyInstitutionCode2, every member has the same name
    ''' and type as a member of message4Record. Because Visual Basic names ignore case, etc9 and
    ''' Etc9 count as the same name. Whole records can therefore be transferred member by member
    ''' with no conversions between them.
    ''' </summary>
    Structure careSupplyRecord
        Dim Auto As Double '//0
        Dim Saup As String '//1
        Dim Weibgu As String '//2
        Dim Chart As String '//3
        Dim Yuhyung As String '//4
        Dim Jinchal As String '//5
        Dim Ymd As String '//6
        Dim Kwamok As String '//7
        Dim Gubun As String '//8
        Dim Jumin As String '//9
        Dim Suname As String '//10
        Dim Jongbl As String '//11
        Dim m2Resymd As String '//12
        Dim m2Specialcode As String '//13
        Dim m2dmdRest As Double '//14
        Dim SupplyInstitutionCode1 As String '//15
        Dim SupplyInstitutionCode2 As String '//16
        Dim m2yKiho3 As String '//17
        Dim m2yKiho4 As String '//18
        Dim m2yMyung1 As String '//19
        Dim m2yMyung2 As String '//20
        Dim m2yMyung3 As String '//21
        Dim m2yMyung4 As String '//22
        Dim m2requestYn As String '//23
        Dim bonGubun As String '//24
        Dim Ilsu As Integer '//25
        Dim ToyakIlsu As Integer '//26 .8
        ''' <summary>
        ''' bonKumak, dmdKumak, chungKumak and dmdRest form one Double group, which the adm-prefixed
        ''' members repeat; candmdRest keeps one member of it. Initialize zeros all of them, so an
        ''' unfilled group reads as 0 rather than as a missing value.
        ''' </summary>
        Dim bonKumak As Double '//27
        Dim dmdKumak As Double '//28
        Dim chungKumak As Double '//29
        Dim dmdRest As Double '//30
        Dim skCode As String '//31
        Dim outKiho As String '//32
        Dim inGubun As String '//33
        Dim GyobuYN As String '//34
        Dim Gyobu As String '//35
        Dim disNumber As String '//36
        Dim Specialcode As String '//37
        Dim requestYn As String '//38
        Dim clientInfo As String '//39
        Dim clientJumin As String '//40
        Dim sendDate As String '//41
        Dim admType As String '//42
        Dim admNumber As String '//43
        Dim admbonGubun As String '//44
        Dim admIlsu As Integer '//45
        Dim admToyakIlsu As Integer '//46
        Dim admbonKumak As Double '//47
        Dim admdmdKumak As Double '//48
        Dim admchungKumak As Double '//49
        Dim admdmdRest As Double '//50
        Dim admskCode As String '//51
        Dim adminGubun As String '//52
        Dim admGyobuYN As String '//53
        Dim admGyobu As String '//54
        Dim admdisNumber As String '//55
        Dim admSpecialcode As String '//56
        Dim admrequestYn As String '//57
        Dim admDate As String '//58
        Dim admProgram As String '//59
        Dim canType As String '//60
        Dim candmdRest As Double '//61
        Dim canDate As String '//62
        Dim canclientInfo As String '//63
        Dim canclientJumin As String '//64
        Dim Etc1 As String '//65
        Dim Etc2 As String '//66
        Dim Etc3 As String '//67
        Dim Etc4 As String '//68
        Dim Etc5 As String '//69
        Dim Baby As String '//70
        Dim motherJumin As String '//71
        Dim Etc6 As String '//72
        Dim Etc7 As String '//73
        Dim Etc8 As String '//74
        Dim etc9 As String '//75
        Dim etc10 As String '//76
        ''' <summary>
        ''' The preg members follow the same prefix pattern: pregYn, pregKumak, pregBigup and
        ''' pregRest, repeated with adm, plus m2pregYn, m2pregRest and canpregRest. Yn members are
        ''' Strings and the rest Doubles.
        ''' </summary>
        Dim m2pregYn As String
        Dim m2pregRest As Double
        Dim pregYn As String
        Dim pregKumak As Double
        Dim pregBigup As Double
        Dim pregRest As Double
        Dim admpregYn As String
        Dim admpregKumak As Double
        Dim admpregBigup As Double
        Dim admpregRest As Double
        Dim canpregRest As Double
        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String
        Dim Etc15 As String
        ''' <summary>
        ''' Gubun resets to "0" here, while message4Record resets its Gubun to an empty string.
        ''' Every other String starts empty and every Integer and Double at zero.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Ymd = ""
            Kwamok = ""
            Gubun = "0"
            Jumin = ""
            Suname = ""
            Jongbl = ""
            m2Resymd = ""
            m2Specialcode = ""
            m2dmdRest = 0
            SupplyInstitutionCode1 = ""
            SupplyInstitutionCode2 = ""
            m2yKiho3 = ""
            m2yKiho4 = ""
            m2yMyung1 = ""
            m2yMyung2 = ""
            m2yMyung3 = ""
            m2yMyung4 = ""
            m2requestYn = ""
            bonGubun = ""
            Ilsu = 0
            ToyakIlsu = 0
            bonKumak = 0
            dmdKumak = 0
            chungKumak = 0
            dmdRest = 0
            skCode = ""
            outKiho = ""
            inGubun = ""
            GyobuYN = ""
            Gyobu = ""
            disNumber = ""
            Specialcode = ""
            requestYn = ""
            clientInfo = ""
            clientJumin = ""
            sendDate = ""
            admType = ""
            admNumber = ""
            admbonGubun = ""
            admIlsu = 0
            admToyakIlsu = 0
            admbonKumak = 0
            admdmdKumak = 0
            admchungKumak = 0
            admdmdRest = 0
            admskCode = ""
            adminGubun = ""
            admGyobuYN = ""
            admGyobu = ""
            admdisNumber = ""
            admSpecialcode = ""
            admrequestYn = ""
            admDate = ""
            admProgram = ""
            canType = ""
            candmdRest = 0
            canDate = ""
            canclientInfo = ""
            canclientJumin = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Baby = ""
            motherJumin = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            etc9 = ""
            etc10 = ""
            m2pregYn = ""
            m2pregRest = 0
            pregYn = ""
            pregKumak = 0
            pregBigup = 0
            pregRest = 0
            admpregYn = ""
            admpregKumak = 0
            admpregBigup = 0
            admpregRest = 0
            canpregRest = 0
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Same members as careSupplyRecord except yoyangKiho, which follows Auto, and m2yKiho1 and
    ''' m2yKiho2, which take the place of SupplyInstitutionCode1 and SupplyInstitutionCode2.
    ''' Toyakilsu and ToyakIlsu differ only in case, which Visual Basic ignores, so they match by
    ''' name.
    ''' </summary>
    Structure message4Record
        Dim Auto As Double '//0
        Dim yoyangKiho As String '//1'
        Dim Saup As String '//2
        Dim Weibgu As String '//3
        Dim Chart As String '//4
        Dim Yuhyung As String '//5
        Dim Jinchal As String '//6
        Dim Ymd As String '//7
        Dim Kwamok As String '//8
        Dim Gubun As String '//9
        Dim Jumin As String '//0
        Dim Suname As String '//1
        Dim Jongbl As String '//2
        Dim m2Resymd As String '//3
        Dim m2Specialcode As String '//4
        Dim m2dmdRest As Double
        Dim m2yKiho1 As String '//5
        Dim m2yKiho2 As String '//6
        Dim m2yKiho3 As String '//7
        Dim m2yKiho4 As String '//8
        Dim m2yMyung1 As String '//9
        Dim m2yMyung2 As String '//0
        Dim m2yMyung3 As String '//1
        Dim m2yMyung4 As String '//2
        Dim m2requestYn As String '//3
        Dim bonGubun As String '//4
        Dim Ilsu As Integer '//5
        Dim Toyakilsu As Integer '//6
        Dim bonKumak As Double '//.0 '//7
        Dim dmdKumak As Double '//.0 '//8
        Dim chungKumak As Double '//.0 '//9
        Dim dmdRest As Double '//.0 '//0
        Dim skCode As String '//1
        Dim outKiho As String '//2
        Dim inGubun As String '//3
        Dim GyobuYN As String '//4
        Dim Gyobu As String '//5
        Dim disNumber As String '//6
        Dim Specialcode As String '//7
        Dim requestYn As String '//8
        Dim clientInfo As String '//9
        Dim clientJumin As String '//0
        Dim sendDate As String '//1
        Dim admType As String '//2
        Dim admNumber As String '//3
        Dim admbonGubun As String '//4
        Dim admIlsu As Integer '//5
        Dim admToyakIlsu As Integer '//6
        Dim admbonKumak As Double '//.0 '//7
        Dim admdmdKumak As Double '//.0 '//8
        Dim admchungKumak As Double '//.0 '//9
        Dim admdmdRest As Double '//.0 '//0
        Dim admskCode As String '//1
        Dim adminGubun As String '//2
        Dim admGyobuYN As String '//3
        Dim admGyobu As String '//4
        Dim admdisNumber As String '//5
        Dim admSpecialcode As String '//6
        Dim admrequestYn As String '//7
        Dim admDate As String '//8
        Dim admProgram As String '//9
        Dim canType As String '//0
        Dim candmdRest As Double '//.0 '//1
        Dim canDate As String '//2
        Dim canclientInfo As String '//3
        Dim canclientJumin As String '//4
        Dim Etc1 As String '//5
        Dim Etc2 As String '//6
        Dim Etc3 As String '//7
        Dim Etc4 As String '//8
        Dim Etc5 As String '//9
        Dim Baby As String '//0
        Dim motherJumin As String '//1
        Dim Etc6 As String '//2
        Dim Etc7 As String '//3
        Dim Etc8 As String '//4   
        Dim Etc9 As String
        Dim Etc10 As String
        Dim m2pregYn As String
        Dim m2pregRest As Double
        Dim pregYn As String
        Dim pregKumak As Double
        Dim pregBigup As Double
        Dim pregRest As Double
        Dim admpregYn As String
        Dim admpregKumak As Double
        Dim admpregBigup As Double
        Dim admpregRest As Double
        Dim canpregRest As Double
        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String
        Dim Etc15 As String
        ''' <summary>
        ''' Resets every String, Gubun included, to empty, and every Integer and Double to zero. No
        ''' member here is seeded with "0".
        ''' </summary>
        Sub Initialize()
            Auto = 0
            yoyangKiho = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Ymd = ""
            Kwamok = ""
            Gubun = ""
            Jumin = ""
            Suname = ""
            Jongbl = ""
            m2Resymd = ""
            m2Specialcode = ""
            m2dmdRest = 0
            m2yKiho1 = ""
            m2yKiho2 = ""
            m2yKiho3 = ""
            m2yKiho4 = ""
            m2yMyung1 = ""
            m2yMyung2 = ""
            m2yMyung3 = ""
            m2yMyung4 = ""
            m2requestYn = ""
            bonGubun = ""
            Ilsu = 0
            Toyakilsu = 0
            bonKumak = 0
            dmdKumak = 0
            chungKumak = 0
            dmdRest = 0
            skCode = ""
            outKiho = ""
            inGubun = ""
            GyobuYN = ""
            Gyobu = ""
            disNumber = ""
            Specialcode = ""
            requestYn = ""
            clientInfo = ""
            clientJumin = ""
            sendDate = ""
            admType = ""
            admNumber = ""
            admbonGubun = ""
            admIlsu = 0
            admToyakIlsu = 0
            admbonKumak = 0
            admdmdKumak = 0
            admchungKumak = 0
            admdmdRest = 0
            admskCode = ""
            adminGubun = ""
            admGyobuYN = ""
            admGyobu = ""
            admdisNumber = ""
            admSpecialcode = ""
            admrequestYn = ""
            admDate = ""
            admProgram = ""
            canType = ""
            candmdRest = 0
            canDate = ""
            canclientInfo = ""
            canclientJumin = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Baby = ""
            motherJumin = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""
            m2pregYn = ""
            m2pregRest = 0
            pregYn = ""
            pregKumak = 0
            pregBigup = 0
            pregRest = 0
            admpregYn = ""
            admpregKumak = 0
            admpregBigup = 0
            admpregRest = 0
            canpregRest = 0
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
        End Sub
    End Structure ''ja57m1
    ''' <summary>
    ''' Shares many member names with message4Record but has no Jinchal, Ymd, Baby, motherJumin,
    ''' admbonGubun or Etc6 to Etc15, and of the m2 group only m2pregYn and m2pregRest. It adds
    ''' Ibymd, Chymd, Teymd, Jabo, Week, ackGubun, Inymd, giDup, Sutak and Yulaek. A copy from
    ''' message4Record has to leave out the members this type lacks.
    ''' </summary>
    Structure message4InRecord
        Dim Auto As Double '//0
        Dim yoyangKiho As String '//1
        Dim Saup As String '//2
        Dim Weibgu As String '//3
        Dim Chart As String '//4
        Dim Yuhyung As String '//5
        Dim Ibymd As String '//6
        Dim Chymd As String '//7
        Dim Teymd As String '//8
        Dim Jabo As String '//9
        Dim Kwamok As String '//0
        Dim Gubun As String '//1
        Dim Jumin As String '//2
        Dim Suname As String '//3
        Dim Jongbl As String '//4
        Dim m2pregYn As String
        Dim m2pregRest As Double
        Dim Ilsu As Integer '//5
        Dim toyakIlsu As Integer '//6
        Dim bonKumak As Double '//7
        Dim dmdKumak As Double '//8
        Dim chungKumak As Double '//9
        Dim dmdRest As Double '//0
        Dim skCode As String '//1
        Dim outKiho As String '//2
        Dim inGubun As String '//3
        Dim GyobuYN As String '//4
        Dim Gyobu As String '//5
        Dim disNumber As String '//6
        Dim SpecialCode As String '//7
        Dim requestYn As String '//8
        Dim clientInfo As String '//9
        Dim clientJumin As String '//-74
        Dim sendDate As String '//-75
        Dim admType As String '//-76
        Dim admNumber As String '//-77
        Dim admIlsu As Integer '//-78
        Dim admToyakIlsu As Integer '//-79
        Dim admbonKumak As Double '//-7080
        Dim admdmdKumak As Double '//-7081
        Dim admchungKumak As Double '//-7082
        Dim admdmdRest As Double '//-7083
        Dim admskCode As String '//-7084
        Dim adminGubun As String '//-7085
        Dim admGyobuYN As String '//-7086
        Dim admGyobu As String '//-7087
        Dim admdisNumber As String '//-7088
        Dim admSpecialcode As String '//-7089
        Dim admrequestYn As String '//-7090
        Dim admDate As String '//-7091
        Dim admProgram As String '//-7092
        Dim canType As String '//93
        Dim candmdRest As Double '//7094
        Dim canDate As String '//7095
        Dim canclientInfo As String '//7096
        Dim canclientJumin As String '//7
        Dim Etc1 As String '//7
        Dim Etc2 As String '//9
        Dim Etc3 As String '//-7
        Dim Etc4 As String '//-7
        Dim Etc5 As String '//-7
        Dim pregYn As String
        Dim pregKumak As Double
        Dim pregBigup As Double
        Dim pregRest As Double
        Dim admpregYn As String
        Dim admpregKumak As Double
        Dim admpregBigup As Double
        Dim admpregRest As Double
        Dim canpregRest As Double
        Dim Week As String
        Dim ackGubun As String
        Dim Inymd As String
        ''' <summary>
        ''' giDup is an Integer alongside the String members Week, ackGubun, Inymd, Sutak and
        ''' Yulaek. Initialize sets it to 0 and those Strings to empty.
        ''' </summary>
        Dim giDup As Integer
        Dim Sutak As String
        Dim Yulaek As String
        ''' <summary>
        ''' Resets the members in declaration order, with no "0" string defaults. Keeping that order
        ''' makes a member missing from the list easy to see when members are added.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            yoyangKiho = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Ibymd = ""
            Chymd = ""
            Teymd = ""
            Jabo = ""
            Kwamok = ""
            Gubun = ""
            Jumin = ""
            Suname = ""
            Jongbl = ""
            m2pregYn = ""
            m2pregRest = 0
            Ilsu = 0
            toyakIlsu = 0
            bonKumak = 0
            dmdKumak = 0
            chungKumak = 0
            dmdRest = 0
            skCode = ""
            outKiho = ""
            inGubun = ""
            GyobuYN = ""
            Gyobu = ""
            disNumber = ""
            SpecialCode = ""
            requestYn = ""
            clientInfo = ""
            clientJumin = ""
            sendDate = ""
            admType = ""
            admNumber = ""
            admIlsu = 0
            admToyakIlsu = 0
            admbonKumak = 0
            admdmdKumak = 0
            admchungKumak = 0
            admdmdRest = 0
            admskCode = ""
            adminGubun = ""
            admGyobuYN = ""
            admGyobu = ""
            admdisNumber = ""
            admSpecialcode = ""
            admrequestYn = ""
            admDate = ""
            admProgram = ""
            canType = ""
            candmdRest = 0
            canDate = ""
            canclientInfo = ""
            canclientJumin = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            pregYn = ""
            pregKumak = 0
            pregBigup = 0
            pregRest = 0
            admpregYn = ""
            admpregKumak = 0
            admpregBigup = 0
            admpregRest = 0
            canpregRest = 0
            Week = ""
            ackGubun = ""
            Inymd = ""
            giDup = 0
            Sutak = ""
            Yulaek = ""
        End Sub
    End Structure

    Partial Structure jcRecord '//ja52m1
        ''' <summary>
        ''' No Initialize is declared for jcRecord in this file. A fresh value from Dim or New has
        ''' Auto, jrAuto, DupCount and JyDupCount at zero and every String at Nothing, so Strings
        ''' need assigning before instance methods are called on them.
        ''' </summary>
        Dim Auto As Double '//0
        Dim jrAuto As Double
        Dim Saup As String '//1
        Dim Weibgu As String '//2
        Dim Chart As String '//3
        Dim Yuhyung As String '//4
        Dim Jinchal As String '//5
        Dim DayText As String '//6
        Dim DateText As String '//7
        ''' <summary>
        ''' DupCount and JyDupCount are the only Integer members and hold up to 2,147,483,647. Under
        ''' Option Strict Off, assigning a larger number throws OverflowException at run time.
        ''' </summary>
        Dim DupCount As Integer '//8
        Dim chGubun As String '//9
        Dim spGubun As String '//10
        Dim spCode As String '//11
        Dim ysCode As String '//12
        Dim JyDupCount As Integer '//13
        Dim Chamgo As String '//14
        Dim Username As String '//15
        ''' <summary>
        ''' Spelled DC where the other records use Dc. Visual Basic names are case-insensitive, so
        ''' code written against Dc compiles against this member unchanged.
        ''' </summary>
        Dim DC As String
        Dim inDate As String '//17
        Dim upDate As String '//18
        Dim dcDate As String '//19
        Dim upUser As String '//20
        Dim dcUser As String '//dc_user
        Dim inSign As String '//22
        Dim upSign As String '//23
        Dim dcSign As String '//24
        Dim inCert As String '//25
        Dim upCert As String '//26
        Dim dcCert As String '//27
        ''' <summary>
        ''' ClaimNote1 to ClaimNote5 and ClaimExtra1 to ClaimExtra10 are independent Strings with no
        ''' length limit set here.
        ''' </summary>
        Dim ClaimNote1 As String '//28
        Dim ClaimNote2 As String '//29
        Dim ClaimNote3 As String '//30
        Dim ClaimNote4 As String '//31
        Dim ClaimNote5 As String '//32
        Dim ClaimExtra1 As String
        Dim ClaimExtra2 As String
        Dim ClaimExtra3 As String
        Dim ClaimExtra4 As String
        Dim ClaimExtra5 As String
        Dim ClaimExtra6 As String
        Dim ClaimExtra7 As String
        Dim ClaimExtra8 As String
        Dim ClaimExtra9 As String
        Dim ClaimExtra10 As String
    End Structure '//'ja52m1


End Class
