' Holds three record structures used by the calculation class. jcRecord can be filled straight
' from a DataRow, while jnRecord and jrRecord are plain sets of fields filled by callers. Each
' structure has an Initialize method that sets its listed string fields to "" and numeric fields
' to zero, with several jrRecord flags starting at "0". A freshly declared structure instead holds
' Nothing in every string field, so code that builds a record field by field should call
' Initialize first. The jcRecord DataRow constructor does not call Initialize, so any field it
' does not read keeps the default for its type.
Partial Public Class clsCalculateStructure
#Region "구조체 recordset"
    Partial Public Structure jcRecord
        ''' <summary>
        ''' Resets every field named here. The fields are declared in another part of this partial
        ''' structure. It also clears the audit fields (DC, upDate, dcDate, the user, sign and cert
        ''' fields) and ClaimExtra1 to ClaimExtra10, none of which the DataRow constructor assigns.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            jrAuto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            DayText = ""
            DateText = ""
            DupCount = 0
            chGubun = ""
            spGubun = ""
            spCode = ""
            ysCode = ""
            JyDupCount = 0
            Chamgo = ""
            Username = ""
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
            ClaimNote1 = ""
            ClaimNote2 = ""
            ClaimNote3 = ""
            ClaimNote4 = ""
            ClaimNote5 = ""
            ClaimExtra1 = ""
            ClaimExtra2 = ""
            ClaimExtra3 = ""
            ClaimExtra4 = ""
            ClaimExtra5 = ""
            ClaimExtra6 = ""
            ClaimExtra7 = ""
            ClaimExtra8 = ""
            ClaimExtra9 = ""
            ClaimExtra10 = ""

        End Sub
        Public Sub New(dRc As DataRow)
            ' Looks up a column by name and returns Nothing when the row's table lacks it, so a
            ' row from a query that selects only some jc_ columns still builds a record. Without
            ' the check, the DataRow name indexer would throw ArgumentException for an absent
            ' column.
            Dim getData = Function(colNm)
                              If dRc.Table.Columns.Contains(colNm) Then
                                  Return dRc(colNm)
                              Else
                                  Return Nothing
                              End If
                          End Function




            ' Assigned from the raw cell with no string conversion. An absent column yields
            ' Nothing, which Visual Basic turns into the default value of the field's type.
            jrAuto = getData("jc_jrauto")
            ' Appending "" turns Nothing (absent column) or a DBNull cell into an empty string
            ' before Trim runs, so each text field ends as a trimmed string and never as Nothing.
            ' For example, a cell holding "  A1 " becomes "A1". Every text column below uses the
            ' same pattern.
            Saup = Trim(getData("jc_saup") & "")
            Weibgu = Trim(getData("jc_weibgu") & "")
            Chart = Trim(getData("jc_chart") & "")
            Yuhyung = Trim(getData("jc_yuhyung") & "")
            Jinchal = Trim(getData("jc_jinchal") & "")
            DayText = Trim(getData("jc_dd") & "")
            DateText = Trim(getData("jc_ymd") & "")
            ' DupCount and, below, JyDupCount are read raw like jrAuto, without the & "" and Trim
            ' step used for the text fields.
            DupCount = getData("jc_dup")
            chGubun = Trim(getData("jc_chgubun") & "")
            spGubun = Trim(getData("jc_spgubun") & "")
            spCode = Trim(getData("jc_spcode") & "")
            ysCode = Trim(getData("jc_yscode") & "")
            JyDupCount = getData("jc_jydup")
            Chamgo = Trim(getData("jc_chamgo") & "")
            Username = Trim(getData("jc_username") & "")
            ' inDate is the only audit field read from the row. upDate, dcDate and the related
            ' user, sign and cert fields are not assigned here, so they keep their defaults.
            inDate = Trim(getData("jc_indate") & "")
            ' Columns jc_etc1 to jc_etc5 fill ClaimNote1 to ClaimNote5 in order.
            ClaimNote1 = Trim(getData("jc_etc1") & "")
            ClaimNote2 = Trim(getData("jc_etc2") & "")
            ClaimNote3 = Trim(getData("jc_etc3") & "")
            ClaimNote4 = Trim(getData("jc_etc4") & "")
            ClaimNote5 = Trim(getData("jc_etc5") & "")
        End Sub
    End Structure
    ''' <summary>
    ''' A structure made only of String fields, filled by callers one field at a time. It has no
    ''' constructor of its own.
    ''' </summary>
    Public Structure jnRecord
        ''' <summary>
        ''' Inside a Structure, fields declared with Dim are Public, so every field here can be read
        ''' and written directly by callers.
        ''' </summary>
        Dim Saup As String '사업코드
        Dim Weibgu As String '외래구분(1:외래,2:내원,3:입원)
        Dim Chart As String '차트번호
        Dim Yuhyung As String '유형
        Dim Jinchal As String '진찰구분(T00,S00,TSD)
        Dim SaupKiho As String
        Dim Suname As String
        Dim Jumin As String
        Dim Jungno As String
        Dim Piboname As String
        Dim Jongbl As String
        Dim Gongje As String
        Dim Gongsang As String
        Dim Username As String
        Dim NoticeExtra1 As String
        Dim NoticeExtra2 As String
        Dim NoticeExtra3 As String
        Dim NoticeExtra4 As String
        Dim NoticeExtra5 As String
        Dim NoticeExtra6 As String
        Dim NoticeExtra7 As String
        Dim NoticeExtra8 As String
        Dim NoticeExtra9 As String
        Dim NoticeExtra10 As String
        ''' <summary>
        ''' Sets each of the 24 fields to "", so later concatenation, Trim or Length calls do not
        ''' meet Nothing.
        ''' </summary>
        Public Sub Initialize()
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            SaupKiho = ""
            Suname = ""
            Jumin = ""
            Jungno = ""
            Piboname = ""
            Jongbl = ""
            Gongje = ""
            Gongsang = ""
            Username = ""
            NoticeExtra1 = ""
            NoticeExtra2 = ""
            NoticeExtra3 = ""
            NoticeExtra4 = ""
            NoticeExtra5 = ""
            NoticeExtra6 = ""
            NoticeExtra7 = ""
            NoticeExtra8 = ""
            NoticeExtra9 = ""
            NoticeExtra10 = ""
        End Sub
    End Structure
    Partial Public Structure jrRecord
        ''' <summary>
        ''' Inside this Structure, Dim fields are Public just like the fields marked Public further
        ''' down. Only the keyword differs, not the access.
        ''' </summary>
        Dim Auto As Double '자동번호
        Dim Saup As String '사업코드
        Dim ExternalGroup As String '외래구분(1:외래,2:내원,3:입원)
        Dim Chart As String '차트번호
        Dim ClaimType As String '유형
        Dim Jinchal As String '진찰구분(T00,S00,TSD)
        Dim DayCode As String '주병사코드
        Dim ServiceDate As String '내원날자 - yyyymmdd
        Dim EntryDate As String '입원일자
        Dim Chojae As String '초재구분
        Dim Yewe As String '예외구분
        Dim Time As String '시간구분(0:재외시간, 1:일반시간, 2:응급)
        Dim Category2 As String '진료형태 - 초진,재진,재내원
        Dim Gongje As String '공제구분-건보,산재,자보...
        Dim Gongsang As String '공상구분 - 진찰구분+처방전여부
        Dim MedicationCount As Integer '처방약품수
        ''' <summary>
        ''' Chong, BaseAmount, Chung, BenefitTotal and Bigub are Double, so they can hold fractional
        ''' amounts. Rounding is left to the code that fills them.
        ''' </summary>
        Dim Chong As Double
        Dim BaseAmount As Double
        Dim Chung As Double
        Dim BenefitTotal As Double
        Dim Bigub As Double
        Dim ExchangeDays As Integer
        ''' <summary>
        ''' Chongto and Gigan are Byte, so they can only hold 0 to 255. Assigning a value outside
        ''' that range raises OverflowException. teChongto, by contrast, is an Integer.
        ''' </summary>
        Dim Chongto As Byte
        Dim Gigan As Byte
        Dim Cherbang As String '처방전구분
        Dim ChkTime As String '체크타임
        Dim Username As String
        Dim Suname As String
        Dim Jumin As String
        Dim Sex As String
        Dim Age As Integer
        Dim Gaewol As String
        Dim SaupKiho As String '사업기호
        Dim Jungno As String
        Dim Piboname As String
        Dim Jongbl As String '종별
        Dim Kwamok As String '과목
        Dim SisulKiho As String
        Dim ReviewType As String
        Dim sjGubun As String
        Dim Stat As String
        Dim Simsa As String
        Dim Gongdong As String
        Dim Caltext As String '계산정보
        Dim CancelFlag As String
        Dim Vcode As String
        Dim NewPatient As String
        Dim disNumber As String
        Dim teChongto As Integer
        Dim inDate As String '입력일자
        Dim docDate As String '작성일자
        Dim upDate As String '수정일자
        Dim dcDate As String '삭제일자
        Dim docUser As String '작성사용자
        Dim upUser As String '수정사용자
        Dim dcUser As String '삭제사용자id
        Dim docSign As String '문서공개서명
        Dim inSign As String '입력서명wav
        Dim upSign As String '수정서명
        Dim dcSign As String '삭제서명
        Dim inCert As String '입력인증서
        Dim docCert As String '문서공개인증서
        Dim upCert As String '수정인증서
        Dim dcCert As String '삭제인증서
        Dim signFile As String '서명파일
        Dim ExtraField1 As String 'etc
        Dim ExtraField2 As String
        Dim ExtraField3 As String
        Dim ExtraField4 As String
        Dim ExtraField5 As String
        Dim ExtraField6 As String
        Dim ExtraField7 As String
        Dim ExtraField8 As String
        Dim ExtraField9 As String
        Dim ExtraField10 As String
        Dim ExtraField11 As String
        Dim ExtraField12 As String
        Dim ExtraField13 As String
        Dim ExtraField14 As String
        Dim ExtraField15 As String
        Dim ExtraField16 As String
        Dim ExtraField17 As String
        Dim ExtraField18 As String
        Dim ExtraField19 As String
        Dim ExtraField20 As String
        Dim ExtraField21 As String
        Dim ExtraField22 As String
        Dim ExtraField23 As String
        Dim ExtraField24 As String
        Dim ExtraField25 As String
        Dim Pulv As String
        Dim TreatField1 As String
        Dim TreatField2 As String
        Dim MirroredExtraField3 As String
        Dim MirroredExtraField4 As String
        Dim TreatField5 As String
        Dim TreatField6 As String
        Dim TreatField7 As String
        Dim TreatField8 As String
        Dim TreatField9 As String
        Dim TreatField10 As String
        Dim TreatField11 As String
        Dim TreatField12 As String
        Dim TreatField13 As String
        Dim TreatField14 As String
        Dim TreatField15 As String
        Dim TreatField16 As String
        Dim TreatField17 As String
        Dim TreatField18 As String
        Dim TreatField19 As String
        Dim TreatField20 As String
        Dim encType As String
        Dim birthDay As String
        Dim skCode As String
        Dim skKwamok As String
        Dim bohunGubun As String
        Dim TreatExtra1 As String
        Dim TreatExtra2 As String
        Dim TreatExtra3 As String
        Dim TreatExtra4 As String
        Dim TreatExtra5 As String
        Dim jrEtc6 As String
        Dim jrEtc7 As String
        Dim jrEtc8 As String
        Dim jrEtc9 As String
        Dim jrEtc10 As String
        Public Duty As String
        Public Restrict As String
        Public Dialysis As String
        Public IJinchal As String
        Public IKwamok As String
        Public Jinryogye As String
        Public examIndex As String
        Public jojeNotCalculate As String
        Public docJinchal As String
        Public docKind As String
        Public docMeonheo As String
        Public sKwamok As String
        Public exCode As String
        ''' <summary>
        ''' An alias for ExtraField26. Reading or writing NonConfront uses the same storage as that
        ''' field, so a change through either name shows in both.
        ''' </summary>
        Public Property NonConfront As String
            Get
                Return ExtraField26
            End Get
            Set(ByVal value As String)
                ExtraField26 = value
            End Set
        End Property
        Public ToJinchal As String
        Public jdTime As String
        Public jdRequest As String
        Public jdConsult As String
        Public FromJinchal As String
        Public Status As String
        Public Consult As String
        Public trustJinryo As String
        Public notInfectSupervision As String
        Public trustExist As Boolean
        Public jinchalName As String
        Public otherCount As String
        Public otherIndexes As String
        Public herbs As String
        ''' <summary>
        ''' The backing field for NonConfront. It is declared after the property, which Visual Basic
        ''' allows.
        ''' </summary>
        Dim ExtraField26 As String
        Dim ExtraField27 As String
        Dim TreatNote28 As String
        Dim TreatNote29 As String
        Dim TreatNote30 As String
        Public ReAdmission As String
        Public patientIndex As String
        ''' <summary>
        ''' Resets the fields declared in this part of the structure. Text fields go to "", numbers
        ''' to 0 and trustExist to False. Several flag-like fields are set to "0" instead of "", so
        ''' code that treats "" and "0" differently will see them as "0" after this call.
        ''' </summary>
        Public Sub Initialize()

            Auto = 0
            Saup = ""
            ExternalGroup = ""
            Chart = ""
            ClaimType = ""
            Jinchal = ""
            DayCode = ""
            ServiceDate = ""
            EntryDate = ""
            Chojae = ""
            Yewe = ""
            Time = ""
            Category2 = ""
            Gongje = ""
            Gongsang = ""
            MedicationCount = 0
            Chong = 0
            BaseAmount = 0
            Chung = 0
            BenefitTotal = 0
            Bigub = 0
            ExchangeDays = 0
            Chongto = 0
            Gigan = 0
            Cherbang = ""
            ChkTime = ""
            Username = ""
            Suname = ""
            Jumin = ""
            Sex = ""
            Age = 0
            Gaewol = ""
            SaupKiho = ""
            Jungno = ""
            Piboname = ""
            Jongbl = ""
            Kwamok = ""
            SisulKiho = ""
            ReviewType = ""
            sjGubun = ""
            Stat = ""
            Simsa = ""
            Gongdong = ""
            Caltext = ""
            CancelFlag = ""
            Vcode = ""
            NewPatient = ""
            disNumber = ""
            teChongto = 0
            inDate = ""
            docDate = ""
            upDate = ""
            dcDate = ""
            docUser = ""
            upUser = ""
            dcUser = ""
            docSign = ""
            inSign = ""
            upSign = ""
            dcSign = ""
            inCert = ""
            docCert = ""
            upCert = ""
            dcCert = ""
            signFile = ""
            ExtraField1 = ""
            ExtraField2 = ""
            ExtraField3 = ""
            ExtraField4 = ""
            ExtraField5 = ""
            ExtraField6 = ""
            ExtraField7 = ""
            ExtraField8 = ""
            ExtraField9 = ""
            ExtraField10 = ""
            ExtraField11 = ""
            ExtraField12 = ""
            ExtraField13 = ""
            ExtraField14 = ""
            ExtraField15 = ""
            ExtraField16 = ""
            ExtraField17 = ""
            ExtraField18 = ""
            ExtraField19 = ""
            ExtraField20 = ""
            ExtraField21 = ""
            ExtraField22 = ""
            ExtraField23 = ""
            ExtraField24 = ""
            ExtraField25 = ""
            Pulv = ""
            TreatField1 = ""
            TreatField2 = ""
            MirroredExtraField3 = ""
            MirroredExtraField4 = ""
            TreatField5 = ""
            TreatField6 = ""
            TreatField7 = ""
            TreatField8 = ""
            TreatField9 = ""
            TreatField10 = ""
            TreatField11 = ""
            TreatField12 = ""
            TreatField13 = ""
            TreatField14 = ""
            TreatField15 = ""
            TreatField16 = ""
            TreatField17 = ""
            TreatField18 = ""
            TreatField19 = ""
            TreatField20 = ""
            encType = ""
            birthDay = ""
            skCode = ""
            skKwamok = ""
            bohunGubun = ""
            TreatExtra1 = ""
            TreatExtra2 = ""
            TreatExtra3 = ""
            TreatExtra4 = ""
            TreatExtra5 = ""
            jrEtc6 = ""
            jrEtc7 = ""
            jrEtc8 = ""
            jrEtc9 = ""
            jrEtc10 = ""

            ' Duty, Restrict, Dialysis, Jinryogye and examIndex start as the string "0", not "".
            Duty = "0"
            Restrict = "0"
            Dialysis = "0"
            IJinchal = ""
            IKwamok = ""
            Jinryogye = "0"
            examIndex = "0"
            docJinchal = ""
            docKind = ""
            docMeonheo = ""
            sKwamok = ""
            exCode = ""
            ToJinchal = ""
            jdTime = ""
            jdRequest = ""
            jdConsult = ""
            FromJinchal = ""
            Status = ""
            Consult = ""
            ' trustJinryo starts as "0", like the flags above.
            trustJinryo = "0"

            ' jojeNotCalculate starts as "", unlike the neighbouring flags that start as "0".
            jojeNotCalculate = ""
            ' notInfectSupervision and, further down, ReAdmission start as "0".
            notInfectSupervision = "0"
            trustExist = False
            jinchalName = ""
            otherCount = ""
            otherIndexes = ""
            ' herbs is left as Nothing rather than "". Visual Basic's = operator treats Nothing as
            ' equal to "", but member calls such as herbs.Length throw NullReferenceException
            ' until a value is assigned.
            herbs = Nothing
            ExtraField26 = ""
            ExtraField27 = ""
            TreatNote28 = ""
            TreatNote29 = ""
            TreatNote30 = ""
            ReAdmission = "0"
            ' Going through the property writes ExtraField26 a second time with the same "" it was
            ' given a few lines earlier, so the end state does not change.
            NonConfront = ""
            ' patientIndex is cleared last. Because this structure is Partial, fields declared in
            ' any other part are not reset by this method.
            patientIndex = ""

        End Sub
    End Structure
#End Region

End Class
