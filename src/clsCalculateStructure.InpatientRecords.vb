' Turns database rows into inpatient records and gives a second record type a reset routine. The
' jrRecord constructor reads each column by name through three small lambdas, so a row lacking a
' column still builds. Text columns come out trimmed and never Nothing, numeric columns are copied
' as raw cell objects, and sign columns are decoded from bytes as code page 949 text. After
' reading, a few fields are copied into second fields, so those copies hold construction-time
' values only. jsRecord is a plain field holder whose Initialize puts every field declared here
' into a known state.
Imports System.Text
Imports cspVarSetup.clsFunction
Imports cspVarSetup.clsVariable


Partial Public Class clsCalculateStructure
#Region " structure "

    '/// <summary>
    '/// 입원환자 진찰내역
    '/// </summary>
    Partial Public Structure jrRecord
        ''' <summary>
        ''' Fills every field from dRc by chaining three lambdas. sFunColVal fetches a cell,
        ''' oFunContent turns DBNull into Nothing, and sFunContent decodes bytes to text; most text
        ''' fields skip the last two and rely on string concatenation instead.
        ''' </summary>
        Public Sub New(ByVal dRc As DataRow)
            ' Decodes with code page 949. The argument is an Object bound late, so it must hold a
            ' Byte array at runtime; Nothing short-circuits to Nothing before decoding.
            Dim sFunContent As Func(Of Object, String) = Function(data) As String
                                                             If data IsNot Nothing Then
                                                                 Return Encoding.GetEncoding(949).GetString(data)
                                                             End If

                                                             Return Nothing
                                                         End Function

            ' Turns DBNull into Nothing so that sFunContent's Nothing check also covers NULL
            ' cells. Without it, DBNull would reach GetString.
            Dim oFunContent As Func(Of Object, Object) = Function(data) As Object
                                                             If IsDBNull(data) = False Then
                                                                 Return data
                                                             End If

                                                             Return Nothing
                                                         End Function

            ' Returns Nothing when the table has no such column instead of letting the DataRow
            ' indexer throw, so queries that select only some columns still construct a record. A
            ' present column holding NULL returns DBNull.Value, not Nothing.
            Dim sFunColVal As Func(Of String, Object) = Function(colNm) As Object
                                                             If dRc.Table.Columns.Contains(colNm) = False Then
                                                                 Return Nothing
                                                             End If

                                                             Return dRc(colNm)
                                                         End Function

            ' Unlike the text fields, this value is assigned as the raw cell object, with no
            ' trimming or DBNull handling.
            Auto = sFunColVal("jr_auto")
            ' Concatenating with "" turns both Nothing (missing column) and DBNull (NULL cell)
            ' into "", so these fields always end up as trimmed strings; for example, " A1 "
            ' becomes "A1".
            Saup = Trim(sFunColVal("jr_saup") & "")
            ExternalGroup = Trim(sFunColVal("jr_weibgu") & "")
            Chart = Trim(sFunColVal("jr_chart") & "")
            ClaimType = Trim(sFunColVal("jr_yuhyung") & "")
            Jinchal = Trim(sFunColVal("jr_jinchal") & "")
            DayCode = Trim(sFunColVal("jr_dd") & "")
            ServiceDate = Trim(sFunColVal("jr_ymd") & "")
            EntryDate = Trim(sFunColVal("jr_ibymd") & "")
            Chojae = Trim(sFunColVal("jr_chojae") & "")
            Yewe = Trim(sFunColVal("jr_yewe") & "")
            Time = Trim(sFunColVal("jr_time") & "")
            Category2 = Trim(sFunColVal("jr_jy") & "")
            Gongje = Trim(sFunColVal("jr_gongje") & "")
            Gongsang = Trim(sFunColVal("jr_gongsang") & "")
            ' This value and the others down to Gigan are raw cell objects, so a NULL cell arrives
            ' as DBNull and a missing column as Nothing.
            MedicationCount = sFunColVal("jr_toyak")
            Chong = sFunColVal("jr_chong")
            BaseAmount = sFunColVal("jr_bon")
            Chung = sFunColVal("jr_chung")
            BenefitTotal = sFunColVal("jr_bigupyeo")
            ExchangeDays = sFunColVal("jr_gyobu")
            Chongto = sFunColVal("jr_chongto")
            Gigan = sFunColVal("jr_gigan")
            ChkTime = Trim(sFunColVal("jr_chktime") & "")
            Username = Trim(sFunColVal("jr_username") & "")
            Suname = Trim(sFunColVal("jr_suname") & "")
            Jumin = Trim(sFunColVal("jr_jumin") & "")
            Sex = Trim(sFunColVal("jr_sex") & "")
            ' Val takes the leading numeric part of the text, so "45" gives 45, "45abc" gives 45,
            ' and an empty or missing value gives 0.
            Age = Val(sFunColVal("jr_age") & "")
            SaupKiho = Trim(sFunColVal("jr_saupkiho") & "")
            Jungno = Trim(sFunColVal("jr_jungno") & "")
            Piboname = Trim(sFunColVal("jr_piboname") & "")
            Jongbl = Trim(sFunColVal("jr_jongbl") & "")
            Kwamok = Trim(sFunColVal("jr_kwamok") & "")
            SisulKiho = Trim(sFunColVal("jr_sisulkiho") & "")
            ReviewType = Trim(sFunColVal("jr_sjhuhyu") & "")
            sjGubun = Trim(sFunColVal("jr_sjgubun") & "")
            Stat = Trim(sFunColVal("jr_stat") & "")
            Simsa = Trim(sFunColVal("jr_simsa") & "")
            Gongdong = Trim(sFunColVal("jr_gongdong") & "")
            Caltext = Trim(sFunColVal("jr_caltext") & "")
            ExtraField1 = Trim(sFunColVal("jr_etc1") & "")
            ExtraField2 = Trim(sFunColVal("jr_etc2") & "")
            ExtraField3 = Trim(sFunColVal("jr_etc3") & "")
            ExtraField4 = Trim(sFunColVal("jr_etc4") & "")
            ExtraField5 = Trim(sFunColVal("jr_etc5") & "")
            CancelFlag = Trim(sFunColVal("jr_dc") & "")
            Vcode = Trim(sFunColVal("jr_vcode") & "")
            NewPatient = Trim(sFunColVal("jr_np") & "")
            disNumber = Trim(sFunColVal("jr_disnumber") & "")
            ' Assigned raw like the other numeric columns, without trimming or DBNull handling.
            teChongto = sFunColVal("jr_techongto")
            inDate = Trim(sFunColVal("jr_indate") & "")
            docDate = Trim(sFunColVal("jr_docdate") & "")
            upDate = Trim(sFunColVal("jr_update") & "")
            dcDate = Trim(sFunColVal("jr_dcdate") & "")
            docUser = Trim(sFunColVal("jr_docuser") & "")
            upUser = Trim(sFunColVal("jr_upuser") & "")
            dcUser = Trim(sFunColVal("jr_dcuser") & "")
            ' A missing column and a NULL cell both yield Nothing here. These sign fields are not
            ' trimmed or concatenated with "", so unlike the other text fields they can stay
            ' Nothing.
            inSign = sFunContent(oFunContent(sFunColVal("jr_insign")))
            docSign = sFunContent(oFunContent(sFunColVal("jr_docsign")))
            upSign = sFunContent(oFunContent(sFunColVal("jr_upsign")))
            dcSign = sFunContent(oFunContent(sFunColVal("jr_dcsign")))
            inCert = Trim(sFunColVal("jr_incert") & "")
            docCert = Trim(sFunColVal("jr_doccert") & "")
            upCert = Trim(sFunColVal("jr_upcert") & "")
            dcCert = Trim(sFunColVal("jr_dccert") & "")
            ExtraField6 = Trim(sFunColVal("jr_etc6") & "")
            ExtraField7 = Trim(sFunColVal("jr_etc7") & "")
            ExtraField8 = Trim(sFunColVal("jr_etc8") & "")
            ExtraField9 = Trim(sFunColVal("jr_etc9") & "")
            ExtraField10 = Trim(sFunColVal("jr_etc10") & "")
            ExtraField11 = Trim(sFunColVal("jr_etc11") & "")
            ExtraField12 = Trim(sFunColVal("jr_etc12") & "")
            ExtraField13 = Trim(sFunColVal("jr_etc13") & "")
            ExtraField14 = Trim(sFunColVal("jr_etc14") & "")
            ExtraField15 = Trim(sFunColVal("jr_etc15") & "")
            encType = Trim(sFunColVal("jr_enctype") & "")
            ExtraField16 = Trim(sFunColVal("jr_etc16") & "")
            ExtraField17 = Trim(sFunColVal("jr_etc17") & "")
            ExtraField18 = Trim(sFunColVal("jr_etc18") & "")
            ExtraField19 = Trim(sFunColVal("jr_etc19") & "")
            ExtraField20 = Trim(sFunColVal("jr_etc20") & "")
            birthDay = Trim(sFunColVal("jr_birthday") & "")
            skCode = Trim(sFunColVal("jr_skcode") & "")
            skKwamok = Trim(sFunColVal("jr_skkwamok") & "")
            bohunGubun = Trim(sFunColVal("jr_bohungubun") & "")
            Pulv = Trim(sFunColVal("jr_pulv") & "")
            ExtraField21 = Trim(sFunColVal("jr_etc21") & "")
            ExtraField22 = Trim(sFunColVal("jr_etc22") & "")
            ExtraField23 = Trim(sFunColVal("jr_etc23") & "")
            ExtraField24 = Trim(sFunColVal("jr_etc24") & "")
            ExtraField25 = Trim(sFunColVal("jr_etc25") & "")
            ExtraField26 = Trim(sFunColVal("jr_etc26") & "")

            ' Must come after ExtraField26 is read on the line above. In a structure constructor
            ' an unassigned field is still Nothing, so moving this copy earlier would store
            ' Nothing.
            NonConfront = ExtraField26

            ' Read between the two copies; it does not feed any mirrored field.
            ReAdmission = Trim(sFunColVal("jr_rein") & "")
            ExtraField27 = Trim(sFunColVal("jr_etc27") & "")

            ' Same ordering rule as NonConfront: this copy must follow the ExtraField27 read, and
            ' it is not updated if ExtraField27 changes later.
            patientIndex = ExtraField27
            ' Copies the raw object read from jr_bigupyeo, so any DBNull or Nothing in
            ' BenefitTotal is carried over as is.
            Bigub = BenefitTotal
            ' Both mirrors take the already trimmed ExtraField3 and ExtraField4 values, so each
            ' equals its source only at construction time.
            MirroredExtraField3 = ExtraField3
            MirroredExtraField4 = ExtraField4
        End Sub
    End Structure

    '/// <summary>
    '/// 입원환자 실시내역
    '/// </summary>
    Partial Public Structure jsRecord
        ''' <summary>
        ''' Auto, jrAuto and jsAuto are the only Double fields; Initialize zeroes them, along with
        ''' the Integer DuplicateCount.
        ''' </summary>
        Public Auto As Double
        Public jrAuto As Double
        Public jsAuto As Double
        Public Saup As String
        Public ExternalGroup As String
        Public Chart As String
        Public ClaimType As String
        Public Jinchal As String
        Public DayCode As String
        Public ServiceDate As String
        Public DuplicateCount As Integer
        Public skCode As String
        Public Kwamok As String
        Public Symd As String
        Public Sanghae As String
        Public SpecialCode As String
        Public Result As String
        Public Username As String
        Public Part As String
        Public CancelFlag As String
        Public inDate As String
        Public upDate As String
        Public dcDate As String
        Public upUser As String
        Public dcUser As String
        Public inSign As String
        Public upSign As String
        Public dcSign As String
        Public inCert As String
        Public upCert As String
        Public dcCert As String
        Public ExtraField1 As String
        Public ExtraField2 As String
        Public ExtraField3 As String
        Public ExtraField4 As String
        Public ExtraField5 As String
        Public ExtraField6 As String
        Public ExtraField7 As String
        Public ExtraField8 As String
        Public ExtraField9 As String
        Public ExtraField10 As String
        Public JsExtraField1 As String
        Public JsExtraField2 As String
        Public JsExtraField3 As String
        Public JsExtraField4 As String
        Public JsExtraField5 As String
        Public JsExtraField6 As String
        Public JsExtraField7 As String
        Public JsExtraField8 As String
        Public JsExtraField9 As String
        Public JsExtraField10 As String

        ''' <summary>
        ''' The fields from here down are also reset by Initialize; four of them get "0" rather than
        ''' "".
        ''' </summary>
        Public skMyung As String
        Public docKind As String
        Public docMeonheo As String
        Public skGubun As String
        Public SpecialtyGender As String
        Public SpecialtyDrg As String
        Public drgGubun As String
        Public Imperfect As String
        Public notMain As String
        Public Chakgyungro As String
        Public Ibgyungro As String
        Public Suspension As String
        Public Mansung As String

        Public Rein As String
        Public engMyung As String

        ''' <summary>
        ''' A jsRecord from Dim or New has Nothing in every String field and zero in the numeric
        ''' ones. Initialize replaces the strings with "" or "0", and callers reusing one variable
        ''' across records call it to clear the previous values.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            jrAuto = 0
            jsAuto = 0
            Saup = ""
            ExternalGroup = ""
            Chart = ""
            ClaimType = ""
            Jinchal = ""
            DayCode = ""
            ServiceDate = ""
            DuplicateCount = 0
            skCode = ""
            Kwamok = ""
            Symd = ""
            Sanghae = ""
            SpecialCode = ""
            Result = ""
            Username = ""
            Part = ""
            CancelFlag = ""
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
            JsExtraField1 = ""
            JsExtraField2 = ""
            JsExtraField3 = ""
            JsExtraField4 = ""
            JsExtraField5 = ""
            JsExtraField6 = ""
            JsExtraField7 = ""
            JsExtraField8 = ""
            JsExtraField9 = ""
            JsExtraField10 = ""

            skMyung = ""
            skGubun = ""
            SpecialtyGender = ""
            docKind = ""
            docMeonheo = ""
            ' SpecialtyDrg, Imperfect, notMain and Rein start as "0" instead of "", so a freshly
            ' reset record never shows empty text in these four fields.
            SpecialtyDrg = "0"
            drgGubun = ""
            Imperfect = "0"
            notMain = "0"
            Chakgyungro = ""
            Ibgyungro = ""
            Suspension = ""
            Mansung = ""
            ' Last of the "0" defaults. Rein and engMyung are reset at the end, after the other
            ' fields added below JsExtraField10.
            Rein = "0"
            engMyung = ""
        End Sub
    End Structure

#End Region
End Class
