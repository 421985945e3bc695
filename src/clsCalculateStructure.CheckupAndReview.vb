' Declares the record layouts this calculation class fills and passes around, plus a small helper
' that reads a DataRow column by name and tolerates columns that are absent. Most structures pair
' public fields with an Initialize method that sets text to empty strings and numbers to zero.
' simsaDetailStructure groups one receipt record with arrays of sjc, sjs, skb and sjy rows, and
' simsaCalculateStructure holds an array of those details beside nested records. Option Strict Off
' lets Object and differently typed values be assigned with conversion at run time.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class clsCalculateStructure

#Region "Structure Info"
#Region "kbStructure-구분자료 Start"
    Partial Public Structure jyRecord
        ''' <summary>
        ''' Wraps one DataRow so that a column can be read by name without checking the schema
        ''' first. The class holds no state other than Row.
        ''' </summary>
        Friend NotInheritable Class DataRowColumnAccessor
            ''' <summary>
            ''' Row is a public field that the caller assigns. GetColumnValue reads Row.Table, so if
            ''' Row is still Nothing the call throws NullReferenceException rather than returning
            ''' Nothing.
            ''' </summary>
            Public Row As DataRow
            ''' <summary>
            ''' colNm is typed Object. Under Option Strict Off it is converted to String for
            ''' Columns.Contains, and the Item lookup below is bound late. A non-text argument is
            ''' therefore checked against the column names as text.
            ''' </summary>
            Friend ReadOnly Property GetColumnValue(ByVal colNm As Object) As Object
                Get
                    ' A name that is absent from the table's columns returns Nothing here. Without
                    ' this check, Row.Item would throw ArgumentException, so the check lets
                    ' callers probe optional columns in one call.
                    If Row.Table.Columns.Contains(colNm) = False Then
                        Return Nothing
                    End If
                    ' A column that exists but holds a database null returns DBNull.Value, not
                    ' Nothing. Callers that need to tell "no column" from "empty cell" must test
                    ' for both results.
                    Return Row.Item(colNm)
                End Get
            End Property
        End Class
        ''' <summary>
        ''' Groups a Date, a Double, two Integers and a String for one order line. It has no
        ''' Initialize method, so YongBup starts as Nothing and the numbers start at zero until they
        ''' are assigned.
        ''' </summary>
        Structure OrderlistRecord
            ''' <summary>
            ''' Date is a VB keyword, so the field name needs brackets. An unassigned value is the
            ''' minimum Date value, not a null.
            ''' </summary>
            Dim [Date] As Date
            Dim ilto As Double
            ''' <summary>
            ''' Haesu and Chongto are Integer while ilto is Double. Under Option Strict Off, copying
            ''' a fractional ilto into them rounds to even: 2.5 becomes 2 and 3.5 becomes 4.
            ''' </summary>
            Dim Haesu, Chongto As Integer
            Dim YongBup As String
        End Structure
    End Structure
    ''' <summary>
    ''' Record with two Double keys, four Integer counters and many text fields. Dim inside a
    ''' Structure declares Public members, so every field here and in the other structures can be
    ''' read and written by any caller.
    ''' </summary>
    Public Structure kbRecord
        Dim Auto, jrAuto As Double
        Dim Saup, Weibgu, Chart, Yuhyung, Jinchal As String
        Dim Dd, Ymd As String
        ''' <summary>
        ''' These counters are Integer here, but rvRefStructure keeps Gyobu as String. A copy
        ''' between the two converts at run time and throws InvalidCastException when the text is
        ''' not a number.
        ''' </summary>
        Dim Gyobu, Gigan, Chongto, JojeHaesu As Integer
        Dim DC, inDate, upDate, dcDate As String
        Dim upUser, dcUser As String
        Dim inSign, upSign, dcSign As String
        Dim inCert, upCert, dcCert As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        Dim Kb1, Kb2, Kb3, Kb4, Kb5 As String '사용중단
        Dim Kb6, Kb7, Kb8, Kb9, Kb10 As String '사용중단
        ''' <summary>
        ''' Resets each field, including Etc1 to Etc5 and Kb1 to Kb10, to zero or empty text. VB
        ''' structures cannot declare their own parameterless constructor, so this method is how a
        ''' fresh or reused record gets empty strings instead of Nothing. Calling Trim or Length on
        ''' Nothing would throw.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            jrAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dd = ""
            Ymd = ""
            Gyobu = 0
            Gigan = 0
            Chongto = 0
            JojeHaesu = 0
            DC = ""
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
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Kb1 = ""
            Kb2 = ""
            Kb3 = ""
            Kb4 = ""
            Kb5 = ""
            Kb6 = ""
            Kb7 = ""
            Kb8 = ""
            Kb9 = ""
            Kb10 = ""
        End Sub
    End Structure
#End Region

#Region "sjrStructure-수납_검진자료 Start"
    ''' <summary>
    ''' Row record with ten Etc fields and a nested Summary record. Its Initialize clears both
    ''' together, so one call resets the row and its summary.
    ''' </summary>
    Public Structure sjrStructure
        Dim Auto As Double
        Dim Saup, Weibgu, Chart, Yuhyung, Jinchal, Dept As String
        Dim Ymd As String
        Dim Index As String
        Dim Chojae As String
        Dim examIndex As String
        Dim Yewe, Time As String
        Dim Suname, Jumin As String
        Dim piboName, Pregnant As String
        Dim Gongsang, Jongbl As String
        Dim saupKiho, saupMyung, jungNO, sisulKiho As String
        Dim FIbymd, Ibymd, Teymd, Startymd, Endymd As String '입내원일자,사회력조사일자
        Dim Jabo, wFibymd As String
        Dim bsCode, jaboKiho As String
        Dim acceptNO, vouchNO As String
        Dim sjHuhyu As String
        Dim sjGubun, sjTending, bohunGubun, bohunNO, FJinchal As String
        Dim docKind, docMeonheo As String
        Dim Week As String
        ''' <summary>
        ''' Summary is not cleared field by field here. It is reset only through its own Initialize,
        ''' which this structure's Initialize calls.
        ''' </summary>
        Dim Summary As swRecord
        '20150729 ADD START 시술및조작 일 경우 사용중단 필드 추가
        Dim Dc As String
        '20150729 END

        Dim inUser, upUser, dcUser As String
        Dim inDate, upDate, dcDate As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        Dim Etc6, Etc7, Etc8, Etc9, Etc10 As String
        ''' <summary>
        ''' Clears each field declared above to zero or empty text. Dc is set to "0", not empty, so
        ''' code that tests Dc on a freshly initialized sjrStructure sees "0", whereas sjcStructure,
        ''' sjsStructure and skbStructure leave it empty.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dept = ""
            Ymd = ""
            Index = ""
            Chojae = ""
            examIndex = ""
            Yewe = ""
            Time = ""
            Suname = ""
            Jumin = ""
            piboName = ""
            Pregnant = ""
            Gongsang = ""
            Jongbl = ""
            saupKiho = ""
            saupMyung = ""
            jungNO = ""
            sisulKiho = ""
            FIbymd = ""
            Ibymd = ""
            Teymd = ""
            Startymd = ""
            Endymd = ""
            Jabo = ""
            wFibymd = ""
            bsCode = ""
            jaboKiho = ""
            acceptNO = ""
            vouchNO = ""
            sjHuhyu = ""
            sjGubun = ""
            sjTending = ""
            bohunGubun = ""
            bohunNO = ""
            FJinchal = ""
            docKind = ""
            docMeonheo = ""
            Week = ""

            ' Resets the nested Summary through its own method in the same call. Without this
            ' step, a reused record would keep the previous summary values while its own fields
            ' were cleared.
            Summary.Initialize()
            '20150729 ADD START 시술및조작 일 경우 사용중단 필드 추가
            Dc = "0"
            '20150729 END

            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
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
        End Sub
    End Structure
#End Region

#Region "sjcStructure-수납_검진부대비용 Start"
    ''' <summary>
    ''' Row record with Double keys Auto and jrAuto and two Integer counters, Dup and jyDup. All
    ''' other fields are text.
    ''' </summary>
    Public Structure sjcStructure
        Dim Auto, jrAuto As Double
        Dim Saup, Weibgu, Chart, Yuhyung, Jinchal As String
        Dim Dept As String
        Dim Ymd As String
        ''' <summary>
        ''' Dup and jyDup are Integer, so any text assigned to them under Option Strict Off must
        ''' parse as a whole number or the assignment throws.
        ''' </summary>
        Dim Dup As Integer
        Dim chGubun, spGubun, spCode, ysCode As String
        Dim jyDup As Integer
        Dim Chamgo As String
        Dim Dc As String
        Dim inUser, upUser, dcUser As String
        Dim inDate, upDate, dcDate As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        Dim Etc6, Etc7, Etc8, Etc9, Etc10 As String
        ''' <summary>
        ''' Clears the keys and counters to 0 and all text to empty. Unlike sjrStructure and
        ''' sjyStructure, Dc starts empty here, not "0".
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            jrAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dept = ""
            Ymd = ""
            Dup = 0
            chGubun = ""
            spGubun = ""
            spCode = ""
            ysCode = ""
            jyDup = 0
            Chamgo = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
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
        End Sub
    End Structure
#End Region

#Region "sjsStructure-수납_검진과목별개별비용 Start"
    ''' <summary>
    ''' Row record with Double keys, an Integer Dup and many code and text fields. It declares only
    ''' Etc1 to Etc5, while sjr, sjc and sjy carry Etc1 to Etc10.
    ''' </summary>
    Public Structure sjsStructure
        Dim Auto, jrAuto As Double
        Dim Saup, Weibgu, Chart, Yuhyung, Jinchal As String
        Dim Dept As String
        Dim Ymd As String
        Dim Dup As Integer
        Dim skCode, skMyung, Kwamok As String
        Dim Symd, Part, Sanghae, SpecialCode, Result As String
        Dim docKind, docMeonheo As String
        Dim skGubun, skSex, skDRG, drgGubun As String
        Dim Imperfect, notMain As String
        Dim Chakgyungro, Ibgyungro, Jungji As String
        Dim Mansung As String
        Dim Dc As String
        Dim inUser, upUser, dcUser As String
        Dim inDate, upDate, dcDate As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        ''' <summary>
        ''' Clears each declared field, including the five Etc fields, to zero or empty text. Dc
        ''' starts empty.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            jrAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Ymd = ""
            Dept = ""
            Dup = 0
            skCode = ""
            skMyung = ""
            Kwamok = ""
            Symd = ""
            Part = ""
            Sanghae = ""
            SpecialCode = ""
            Result = ""
            docKind = ""
            docMeonheo = ""
            skGubun = ""
            skSex = ""
            skDRG = ""
            drgGubun = ""
            Imperfect = ""
            notMain = ""
            Chakgyungro = ""
            Ibgyungro = ""
            Jungji = ""
            Mansung = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""

        End Sub
    End Structure
#End Region

#Region "skbStructure-수납_검진과목별진료_검체 Start"
    ''' <summary>
    ''' Row record that mixes Integer counters (Gyobu, Gigan, Days, JojeHaesu, Haesu, Chongto) with
    ''' Double quantities hToyak and Ilto. The split matters whenever values move between the two
    ''' groups.
    ''' </summary>
    Public Structure skbStructure
        Dim Auto, jrAuto As Double
        Dim Saup, Weibgu, Chart, Yuhyung, Jinchal As String
        Dim Dept As String
        Dim Ymd As String
        ''' <summary>
        ''' These counters are whole numbers. A Double copied into them under Option Strict Off
        ''' rounds to even, so 2.5 becomes 2.
        ''' </summary>
        Dim Gyobu, Gigan, Days, JojeHaesu As Integer
        Dim ysCode, yCode, ysMyung, Wecode As String
        Dim Yakgu As String
        ''' <summary>
        ''' hToyak and Ilto keep fractions, so 0.5 survives here. Copied into Haesu it would become
        ''' 0.
        ''' </summary>
        Dim hToyak, Ilto As Double
        Dim Haesu, Chongto As Integer
        Dim Yongup, yongupName, Gu As String
        Dim bonGubun As String
        Dim Dc As String
        Dim inUser, upUser, dcUser As String
        Dim inDate, upDate, dcDate As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        ''' <summary>
        ''' Returns each field to zero or empty text before a row is filled. Dc is left empty, not
        ''' "0".
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            jrAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dept = ""
            Ymd = ""
            Gyobu = 0
            Gigan = 0
            Days = 0
            JojeHaesu = 0
            ysCode = ""
            yCode = ""
            ysMyung = ""
            Wecode = ""
            Yakgu = ""
            hToyak = 0
            Ilto = 0
            Haesu = 0
            Chongto = 0
            Yongup = ""
            yongupName = ""
            Gu = ""
            bonGubun = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""

            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""

        End Sub
    End Structure
#End Region

#Region "sjyStructure-수납_검진과목별진료 Start"
    ''' <summary>
    ''' Row record that holds amounts as Double, a nested Treatment record and ten Etc fields. Jumsu
    ''' is String here, while rvTrStructure declares Jumsu as Double, so copying between the two
    ''' converts at run time.
    ''' </summary>
    Public Structure sjyStructure
        Dim Auto, jrAuto As Double
        Dim Saup, Weibgu, Chart, Yuhyung, Jinchal As String
        Dim Dept As String
        Dim Ymd As String
        ''' <summary>
        ''' Dup and Seq are Integer. Initialize sets both to 0, so a zero cannot be told apart from
        ''' a value that was never loaded.
        ''' </summary>
        Dim Dup, Seq As Integer
        Dim autoSuga As String
        Dim ysCode, ysMyung, Gu As String
        Dim weCode As String
        Dim hToyak, Ilto As Double
        Dim Haesu, Chongto As Integer
        Dim Yongbup As String
        Dim Gyobu As Integer
        Dim sutakGu, sutakKiho, bDate As String
        Dim Jumsu As String
        ''' <summary>
        ''' Amounts are Double, so sums over many rows can carry binary rounding error: adding 0.1
        ''' ten times does not give exactly 1.0. Totals should be compared after rounding.
        ''' </summary>
        Dim jumsuPerDanga, Danga, gasanDanga, Tejang, Kumak As Double
        Dim bonKumak, chungKumak As Double
        Dim allKumak, selectKumak As Double
        Dim bigupKumak As Double
        Dim hCode, mCode, ohCode As String
        Dim omCode, ehCode, emCode, shCode, smCode As String
        Dim docKind, docMeonheo As String
        ''' <summary>
        ''' Treatment is cleared only through its own Initialize, which this structure's Initialize
        ''' calls after the amounts and codes.
        ''' </summary>
        Dim Treatment As treatmentRecord
        '20150729 ADD START 시술및조작 일 경우 사용중단 필드 추가 
        Dim Dc As String
        '20150729 END
        Dim inUser, upUser, dcUser As String
        Dim inDate, upDate, dcDate As String

        Dim Etc1, Etc2, Etc3, Etc4, Etc5, Etc6, Etc7, Etc8, Etc9, Etc10 As String
        ''' <summary>
        ''' Clears every amount to 0 and every code to empty text, then resets Treatment. Dc ends as
        ''' "0", matching sjrStructure rather than the other row records.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            jrAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dept = ""
            Ymd = ""
            Dup = 0
            Seq = 0
            autoSuga = ""
            ysCode = ""
            ysMyung = ""
            Gu = ""
            weCode = ""
            hToyak = 0
            Ilto = 0
            Haesu = 0
            Chongto = 0
            Yongbup = ""
            Gyobu = 0

            sutakGu = ""
            sutakKiho = ""
            bDate = ""

            Jumsu = ""

            jumsuPerDanga = 0
            Danga = 0
            gasanDanga = 0
            Tejang = 0
            Kumak = 0
            bonKumak = 0
            chungKumak = 0
            allKumak = 0
            selectKumak = 0
            bigupKumak = 0
            hCode = ""
            mCode = ""
            ohCode = ""
            omCode = ""
            ehCode = ""
            emCode = ""
            shCode = ""
            smCode = ""
            docKind = ""
            docMeonheo = ""
            ' Treatment is reset here so that a reused sjyStructure does not keep the previous
            ' row's nested values.
            Treatment.Initialize()
            '20150729 ADD START 시술및조작 일 경우 사용중단 필드 추가 
            Dc = "0"
            '20150729 END

            inUser = ""
            upUser = ""
            dcUser = ""

            inDate = ""
            upDate = ""

            dcDate = ""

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

        End Sub
    End Structure
#End Region

#Region "simsa Structure Start"
    ''' <summary>
    ''' Groups one Ymd's receipt record with four arrays of row records. Copying this structure
    ''' copies Ymd and Receipt, but both copies point to the same four arrays. Element edits through
    ''' either copy are shared, while ReDim on one copy replaces only that copy's reference.
    ''' </summary>
    Public Structure simsaDetailStructure
        Dim Ymd As String
        Dim Receipt As sjrStructure
        ''' <summary>
        ''' The array fields start as Nothing until Initialize runs. Code must not call UBound on
        ''' them before that, or it throws.
        ''' </summary>
        Dim Charges() As sjcStructure
        Dim Exams() As sjsStructure
        Dim Drugs() As skbStructure
        Dim Treatments() As sjyStructure
        ''' <summary>
        ''' Leaves each array with exactly one element at index 0, so UBound is 0, not -1. That
        ''' element is a default record whose strings are Nothing, because its own Initialize is not
        ''' called, and loops from 0 will visit it.
        ''' </summary>
        Public Sub Initialize()
            Ymd = ""
            Receipt.Initialize()

            ' Setting the field to Nothing first means ReDim Preserve has nothing to carry over.
            ' Rows from earlier use are dropped and a fresh one-slot array is created.
            Charges = Nothing
            ReDim Preserve Charges(0)
            Exams = Nothing
            ReDim Preserve Exams(0)

            Drugs = Nothing
            ReDim Preserve Drugs(0)
            Treatments = Nothing
            ReDim Preserve Treatments(0)

        End Sub
    End Structure
    ''' <summary>
    ''' Top-level calculation state. It holds three Integer day counts, several nested records that
    ''' are reset through their own Initialize, and a Details array of simsaDetailStructure entries.
    ''' </summary>
    Public Structure simsaCalculateStructure
        Dim suJungji As String
        Dim mediIlsu As Integer
        Dim jinryoIlsu As Integer
        Dim toyakIlsu As Integer
        Dim Jinchal As String
        Dim Firstymd As String
        Dim CalcList As calculateListRecord
        Dim Progress As wjtRecord
        Dim Item As ittRecord
        Dim Summary As swRecord
        Dim apiR As accountPatientInfoRecord
        ''' <summary>
        ''' Details follows the same one-slot rule as the arrays inside simsaDetailStructure: after
        ''' Initialize it has one element and UBound 0.
        ''' </summary>
        Dim Details() As simsaDetailStructure
        Dim DataSet As calculateDataSetRecord
        ''' <summary>
        ''' Resets the text, the counters and each nested record in turn. Details(0) afterwards is a
        ''' default simsaDetailStructure whose own arrays are Nothing, not one-slot, because its
        ''' Initialize is not run. Code reading Details(0).Charges must therefore handle Nothing.
        ''' </summary>
        Public Sub Initialize()
            suJungji = ""
            mediIlsu = 0
            jinryoIlsu = 0
            toyakIlsu = 0
            Jinchal = ""
            Firstymd = ""
            CalcList.Initialize()
            Progress.Initialize()
            Item.Initialize()
            Summary.Initialize()
            apiR.Initialize()
            ' Clearing Details before ReDim Preserve discards all earlier detail entries instead
            ' of keeping them in the new array.
            Details = Nothing
            ReDim Preserve Details(0)
            DataSet.Initialize()

        End Sub
    End Structure
#End Region

#Region "rvInListStructure-입내원이력자료 Start"
    ''' <summary>
    ''' Row record with ten Etc fields, Integer day counts and Double amounts. teYuhyuhg must be
    ''' used exactly as spelled, even though ibYuhyung uses a different spelling.
    ''' </summary>
    Public Structure rvInListStructure
        Dim Auto As Double
        Dim Saup, Chart, Yuhyung As String
        Dim FIbymd As String
        Dim Ibymd As String
        Dim Teymd As String
        Dim Startymd As String
        Dim Endymd As String
        Dim ibTime, teTime As String
        Dim Gubun As String
        Dim Jabo As String
        Dim Dept, Jinchal, bsCode As String
        Dim Chojae As String
        Dim Gongsang, Jongbl As String
        Dim ibYuhyung As String
        Dim teYuhyuhg As String

        Dim sjHuhyu, sjGubun, sjTending, ibIndex, ibIndex2 As String
        Dim ibGubun, teGubun As String
        ''' <summary>
        ''' prevIlsu is Integer and prevKumak is Double. Initialize sets both to 0, so a zero cannot
        ''' show whether a value was loaded.
        ''' </summary>
        Dim prevIlsu As Integer
        Dim prevKumak As Double
        Dim wIbymd As String
        Dim fwIbymd As String
        Dim wYKiho As String
        Dim Result, highRisk As String
        Dim lDrg, ldrgIndex, spyGubun, spyIng As String
        Dim vCode, Restrict, dpCode As String
        Dim sangKumak As Double
        Dim toyakIlsu As Integer
        Dim Suname, Sex, birthDay As String
        ''' <summary>
        ''' These day counts are Integer. A fractional Double copied in rounds to even under Option
        ''' Strict Off, so 1.5 becomes 2.
        ''' </summary>
        Dim ibwonIlsu, icuIlsu, isoIlsu As Integer
        Dim ldrgIlsu, wdrgIlsu As Integer
        Dim saupKiho, saupMyung, JungNO, sisulKiho As String
        Dim jaboKiho As String
        Dim acceptNO, vouchNO As String
        Dim ibLoad, doLoad As String
        Dim Dc As String
        Dim inUser, upUser, dcUser As String
        Dim inDate, upDate, dcDate As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        Dim Etc6, Etc7, Etc8, Etc9, Etc10 As String


        ''' <summary>
        ''' Clears the counters and amounts to 0 and all text to empty. Dc is left empty rather than
        ''' "0".
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            Saup = ""
            Chart = ""
            Yuhyung = ""
            FIbymd = ""
            Ibymd = ""
            Teymd = ""
            Startymd = ""
            Endymd = ""
            ibTime = ""
            teTime = ""
            Gubun = ""
            Jabo = ""

            Dept = ""
            Jinchal = ""
            bsCode = ""

            Chojae = ""
            Gongsang = ""
            Jongbl = ""

            ibYuhyung = ""
            teYuhyuhg = ""

            sjHuhyu = ""
            sjGubun = ""
            sjTending = ""
            ibIndex = ""
            ibIndex2 = ""
            ibGubun = ""
            teGubun = ""
            prevIlsu = 0
            prevKumak = 0
            wIbymd = ""
            fwIbymd = ""
            wYKiho = ""
            Result = ""
            highRisk = ""

            lDrg = ""
            ldrgIndex = ""
            spyGubun = ""
            spyIng = ""

            vCode = ""
            Restrict = ""
            dpCode = ""
            sangKumak = 0
            toyakIlsu = 0
            Suname = ""
            Sex = ""
            birthDay = ""
            ibwonIlsu = 0
            icuIlsu = 0
            isoIlsu = 0
            ldrgIlsu = 0
            wdrgIlsu = 0

            saupKiho = ""
            saupMyung = ""
            JungNO = ""
            sisulKiho = ""
            jaboKiho = ""

            acceptNO = ""
            vouchNO = ""

            ibLoad = ""
            doLoad = ""

            Dc = ""

            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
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

        End Sub
    End Structure
#End Region

#Region "rvListStructure-입내원요약자료 Start"
    ''' <summary>
    ''' Row record with two Double keys, Auto and rilAuto, and otherwise text only. Field names such
    ''' as Chojae, FIbymd, Jabo and bsCode match those in sjrStructure and rvInListStructure, so
    ''' values can be copied across by name without conversion.
    ''' </summary>
    Public Structure rvListStructure
        Dim Auto, rilAuto As Double
        Dim Saup, Weibgu, Chart, Yuhyung, Jinchal, Dept As String
        Dim Ymd As String
        Dim Chojae As String
        Dim examIndex As String
        Dim rvIndex As String
        Dim ackGubun As String
        Dim Jy As String
        Dim Yewe, Time As String
        Dim Suname, Jumin As String
        Dim Sex As String
        Dim birthDay As String
        Dim piboName, Pregnant As String
        Dim Gongsang, Jongbl As String
        Dim saupKiho, saupMyung, JungNO, sisulKiho As String
        Dim jaboKiho As String
        Dim acceptNO, vouchNO As String
        Dim sjHuhyu, sjGubun, sjTending, bohunGubun, bohunNO As String

        Dim inJinchal As String
        Dim docKind, docMeonheo As String
        Dim Week As String
        Dim FIbymd, Ibymd, Teymd, Startymd, Endymd As String
        Dim Jabo As String
        Dim itJinchal As String
        Dim bsCode As String
        Dim Hanbang As String
        Dim Dc As String
        Dim inUser, upUser, dcUser As String
        Dim inDate, upDate, dcDate As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        Dim Etc6, Etc7, Etc8, Etc9, Etc10 As String
        ''' <summary>
        ''' Clears both keys to 0 and all text, including Hanbang, itJinchal and inJinchal, to
        ''' empty. Dc starts empty.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            rilAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dept = ""
            Ymd = ""
            Chojae = ""
            examIndex = ""
            rvIndex = ""
            ackGubun = ""
            Jy = ""
            Yewe = ""
            Time = ""
            Suname = ""
            Jumin = ""
            Sex = ""
            birthDay = ""
            piboName = ""
            Pregnant = ""
            Gongsang = ""
            Jongbl = ""
            saupKiho = ""
            saupMyung = ""
            JungNO = ""
            sisulKiho = ""
            jaboKiho = ""
            acceptNO = ""
            vouchNO = ""
            sjHuhyu = ""
            sjGubun = ""
            sjTending = ""
            bohunGubun = ""
            bohunNO = ""

            inJinchal = ""
            docKind = ""
            docMeonheo = ""
            Week = ""
            FIbymd = ""
            Ibymd = ""
            Teymd = ""
            Startymd = ""
            Endymd = ""
            Jabo = ""
            itJinchal = ""
            bsCode = ""

            Hanbang = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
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

        End Sub
    End Structure
#End Region

#Region "rvDisStructure-입내원상병자료 Start"
    ''' <summary>
    ''' Row record declared one field per line. Seq is its only Integer field, Auto and rlAuto are
    ''' its only Doubles, and every other field is text.
    ''' </summary>
    Public Structure rvDisStructure
        Dim Auto As Double
        Dim rlAuto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Dept As String
        Dim Ymd As String
        Dim rvIndex As String
        Dim Seq As Integer
        Dim skCode As String
        Dim korName As String
        Dim engName As String
        Dim Kwamok As String
        Dim Symd As String
        Dim Part As String
        Dim Sanghae As String
        Dim specialCode As String
        Dim Result As String
        Dim docKind As String
        Dim docMeonheo As String
        Dim skGubun As String
        Dim skSex As String
        Dim skDrg As String
        Dim drgGubun As String
        Dim Imperfect As String '불완전기호
        Dim notMain As String '부주상병
        Dim ibLoad As String
        Dim doLoad As String
        Dim Mansung As String
        Dim Jungji As String
        Dim Dc As String
        Dim inUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim inDate As String
        Dim upDate As String
        Dim dcDate As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String
        ''' <summary>
        ''' Resets Seq, Auto and rlAuto to 0 and all text to empty. Dc starts empty, unlike the "0"
        ''' set by sjrStructure and sjyStructure.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            rlAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dept = ""
            Ymd = ""
            rvIndex = ""
            Seq = 0
            skCode = ""
            korName = ""
            engName = ""
            Kwamok = ""
            Symd = ""
            Part = ""
            Sanghae = ""
            specialCode = ""
            Result = ""
            docKind = ""
            docMeonheo = ""
            skGubun = ""
            skSex = ""
            skDrg = ""
            drgGubun = ""
            Imperfect = ""
            notMain = ""
            ibLoad = ""
            doLoad = ""
            Mansung = ""
            Jungji = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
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
        End Sub
    End Structure
#End Region


#Region "rvRefStructure-입내원참고자료 Start"
    ''' <summary>
    ''' Row record with Integer Seq and ysSeq and a String Gyobu. kbRecord, skbStructure and
    ''' sjyStructure declare Gyobu as Integer instead.
    ''' </summary>
    Public Structure rvRefStructure
        Dim Auto As Double
        Dim rlAuto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Dept As String
        Dim Ymd As String
        Dim rvIndex As String
        Dim Seq As Integer
        Dim spGubun As String
        Dim spCode As String
        Dim ysCode As String
        Dim ysMyung As String
        Dim ysSeq As Integer
        Dim Chamgo As String
        Dim Gyobu As String
        Dim Dc As String
        Dim inUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim inDate As String
        Dim upDate As String
        Dim dcDate As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String
        ''' <summary>
        ''' Clears the numeric fields to 0 and all text, Gyobu included, to empty.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            rlAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dept = ""
            Ymd = ""
            rvIndex = ""
            Seq = 0
            spGubun = ""
            spCode = ""
            ysCode = ""
            ysMyung = ""
            ysSeq = 0
            Chamgo = ""
            Gyobu = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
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
        End Sub
    End Structure
#End Region

#Region "rvTrStructure-입내원처방자료 Start"
    Partial Public Structure rvTrStructure
        ''' <summary>
        ''' This part of the partial structure declares fields only. A new instance holds Nothing in
        ''' each String field and 0 in each number until code assigns them.
        ''' </summary>
        Dim Auto As Double
        Dim rlAuto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Dept As String
        Dim Ymd As String
        Dim rvIndex As String
        Dim Seq As Integer
        Dim odrSeq As Integer
        Dim autoSuga As String
        Dim ysCode As String
        Dim yCode As String
        Dim ysMyung As String
        Dim Gu As String
        Dim weCode As String
        Dim hToyak As Double
        Dim Ilto As Double
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim Yongbup As String
        Dim yongbupName As String
        Dim Chamgo As String
        Dim Extend As String
        Dim dpGubun As String
        Dim dpCode As String
        Dim dpYoyangkiho As String
        Dim changeDate As String
        ''' <summary>
        ''' Jumsu is Double here but String in sjyStructure. Moving a value from there converts the
        ''' text at run time and throws InvalidCastException if the text is not a number.
        ''' </summary>
        Dim Jumsu As Double
        Dim jumsuPerDanga As Double
        Dim Danga As Double
        Dim gasanDanga As Double
        Dim Tejang As Double
        Dim Kumak As Double
        Dim Kumak1 As Double
        Dim Kumak2 As Double
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim allKumak As Double
        Dim selectKumak As Double
        Dim bigupKumak As Double
        Dim hCode As String
        Dim mCode As String
        Dim ohCode As String
        Dim omCode As String
        Dim ehCode As String
        Dim emCode As String
        Dim shCode As String
        Dim smCode As String
        Dim inJinchal As String
        Dim docKind As String
        Dim docMeonheo As String

        Dim Jkymd As String
        Dim Yakgu As String
        Dim Gasan As String
        Dim Junyong As String
        Dim Sungbun As String
        Dim notJumsu As String
        Dim notLDrg As String
        Dim notWDrg As String
        Dim notDrg As String
        Dim notTusuk As String
        Dim Amp As String
        ''' <summary>
        ''' originIlto and restIlto are Double like Ilto, so fractional quantities are kept. Copying
        ''' them into Integer fields such as Haesu rounds to even.
        ''' </summary>
        Dim originIlto As Double
        Dim restIlto As Double
        Dim Dc As String
        Dim inUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim inDate As String
        Dim upDate As String
        Dim dcDate As String
        ''' <summary>
        ''' The spare text fields are named ExtraField1 to ExtraField10, while the other structures
        ''' use Etc1 to Etc10. Code that copies spare fields across must map the names by hand.
        ''' </summary>
        Dim ExtraField1 As String
        Dim ExtraField2 As String
        Dim ExtraField3 As String
        Dim ExtraField4 As String
        Dim ExtraField5 As String
        Dim ExtraField6 As String
        Dim ExtraField7 As String
        Dim ExtraField8 As String
        Dim ExtraField9 As String
        Dim ExtraField10 As String

    End Structure
#End Region
#End Region


End Class
