' Declares value-type record structures nested in clsCalculateStructure. Each one is a flat group
' of public fields with no validation. Four of them have methods: sjReqCodeListRecord,
' sjReqListRecord, hjkStructure and hysStructure each have a reset method that sets strings to
' empty text and numbers to zero, and the two sjReq structures can also fill themselves from a
' DataRow by fixed column names. sjReqListRecord holds an array of sjReqCodeListRecord, so one
' list record can carry code rows, but its DataRow reader fills only its own scalar fields and
' leaves that array alone. Because these are structures, assigning one copies its scalar fields,
' while every array field (byte arrays, CodeRecords, HKum, field) stays shared between the copies.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CsPublic.DB
Partial Public Class clsCalculateStructure
#Region "구조체 Structure"

    ''' <summary>
    ''' Holds one record as flat fields: identifying text, ef-prefixed and release/rl-prefixed
    ''' groups of date, time and people fields, eighteen numbered RRfield texts, five RRetc texts,
    ''' three RRM texts and four byte arrays. Only Auto and Extension are Integers.
    ''' </summary>
    Public Structure RestraintRecord
        Public Auto As Integer
        Public Chart As String
        Public SuName As String
        Public Yuhyung As String
        Public Jinchal As String
        Public Sex As String
        Public Age As String
        Public weibgu As String
        ''' <summary>
        ''' Ibymd, Ymd, efYmd and releaseYmd are plain strings, not dates, and nothing here checks
        ''' their format. The structure has no reset method, so an unassigned one is Nothing rather
        ''' than an empty string.
        ''' </summary>
        Public Ibymd As String
        Public Ymd As String
        Public Time As String
        Public efYmd As String
        Public efTime As String
        Public efindicator As String
        Public efperformer As String
        Public efparticipant1 As String
        Public efparticipant2 As String
        Public releaseYmd As String
        Public releaseTime As String
        Public rlindicator As String
        Public rlperformer As String
        Public rlparticipant1 As String
        Public rlparticipant2 As String
        Public Extension As Integer
        Public Diagnosis As String
        Public RRfield1 As String
        Public RRfield2 As String
        Public RRfield3 As String
        Public RRfield4 As String
        Public RRfield5 As String
        Public RRfield6 As String
        Public RRfield7 As String
        Public RRfield8 As String
        Public RRfield9 As String
        Public RRfield10 As String
        Public RRfield11 As String
        Public RRfield12 As String
        Public RRfield13 As String
        Public RRfield14 As String
        Public RRfield15 As String
        Public RRfield16 As String
        Public RRfield17 As String
        Public RRfield18 As String
        Public RRetc1 As String
        Public RRetc2 As String
        Public RRetc3 As String
        Public RRetc4 As String
        Public RRetc5 As String
        ''' <summary>
        ''' The three RRM-prefixed fields are single strings stored directly in this record. They
        ''' are separate from RestraintRecordMonitoring, and any copying between the two types is
        ''' left to callers.
        ''' </summary>
        Public RRMwrTime As String
        Public RRMSayu As String
        Public RRMWriter As String
        ''' <summary>
        ''' These four byte arrays are references. Copying a RestraintRecord shares the same arrays,
        ''' so editing bytes through one copy shows in the other; assign a new array when the copies
        ''' must stay independent.
        ''' </summary>
        Public efiB As Byte()
        Public efpB As Byte()
        Public RliB As Byte()
        Public RlpB As Byte()
    End Structure

    ''' <summary>
    ''' Every field except the signature bytes is a string, including RRM_auto and RRM_rrauto.
    ''' Comparing them compares text, so under ordinal comparison "10" sorts before "9".
    ''' </summary>
    Public Structure RestraintRecordMonitoring
        Public RRM_auto As String
        Public RRM_rrauto As String
        Public RRM_ymd As String
        Public RRM_wrtime As String
        Public RRM_sayu As String
        Public RRM_writer As String
        ''' <summary>
        ''' RRM_writerSign is the only binary field. It is Nothing until assigned, so check it
        ''' before reading its Length.
        ''' </summary>
        Public RRM_writerSign As Byte()
    End Structure

    ''' <summary>
    ''' Each of the five adAllPic and five adHalfPic pictures has a string field and a separate
    ''' byte-array field. Nothing keeps a pair in step, so code that changes one must update the
    ''' other itself.
    ''' </summary>
    Public Structure KioskIbwonSet
        Public kioskCom As String
        Public adAllPic05byte As Byte()
        Public adHalfPic01 As String
        Public adHalfPic02 As String
        Public adHalfPic03 As String
        Public adHalfPic04 As String
        Public adHalfPic05 As String
        Public adAllPic04byte As Byte()
        Public adHalfPic01byte As Byte()
        Public adHalfPic03byte As Byte()
        Public adHalfPic04byte As Byte()
        Public adHalfPic05byte As Byte()
        ''' <summary>
        ''' adChgTime, anneSpeed, patientNameProtect, daegiTime, mainAdForm, PrintSet and VideoVol
        ''' are Integers that default to 0. No range is enforced on them here.
        ''' </summary>
        Public adChgTime As Integer
        Public adHalfPic02byte As Byte()
        Public adAllPic03byte As Byte()
        Public adAllPic02byte As Byte()
        Public adAllPic01byte As Byte()
        Public hpName As String
        Public hpLogo As String
        Public hpLogoByte As Byte()
        Public mPhone As String
        Public mTime As String
        Public anneMent As String
        Public anneSpeed As Integer
        Public patientNameProtect As Integer
        Public daegiTime As Integer
        Public mainAdForm As Integer
        Public adAllPic01 As String
        Public adAllPic02 As String
        Public adAllPic03 As String
        Public adAllPic04 As String
        Public adAllPic05 As String
        Public PrintSet As Integer
        Public MCode As String
        Public VideoAddress As String
        Public VideoVol As Integer
        Public WebPath As String
        ''' <summary>
        ''' YongsuPort and BaudRate are kept as text, so callers must convert BaudRate before any
        ''' numeric use.
        ''' </summary>
        Public YongsuPort As String
        Public BaudRate As String
        Public Bonin As String
        Public JinDetailPrt As String
    End Structure

    ''' <summary>
    ''' Shares most field names with KioskIbwonSet but is a distinct type, so values must be copied
    ''' field by field between the two. It has jupsuPrintSet and sunapPrintSet instead of PrintSet,
    ''' and spells Mcode where KioskIbwonSet has MCode. It lacks the Video, WebPath, Yongsu, Bonin
    ''' and JinDetailPrt fields and adds printer, port and Kv-prefixed fields.
    ''' </summary>
    Public Structure KioskSet
        Public kioskCom As String
        Public adAllPic05byte As Byte()
        Public adHalfPic01 As String
        Public adHalfPic02 As String
        Public adHalfPic03 As String
        Public adHalfPic04 As String
        Public adHalfPic05 As String
        Public adAllPic04byte As Byte()
        Public adHalfPic01byte As Byte()
        Public adHalfPic03byte As Byte()
        Public adHalfPic04byte As Byte()
        Public adHalfPic05byte As Byte()
        Public adChgTime As Integer
        ''' <summary>
        ''' Both print-setting Integers read 0 when the structure is declared without assignment.
        ''' </summary>
        Public jupsuPrintSet As Integer
        Public sunapPrintSet As Integer
        Public adHalfPic02byte As Byte()
        Public adAllPic03byte As Byte()
        Public adAllPic02byte As Byte()
        Public adAllPic01byte As Byte()
        Public hpName As String
        Public hpLogo As String
        Public hpLogoByte As Byte()
        Public mPhone As String
        Public mTime As String
        Public anneMent As String
        Public anneSpeed As Integer
        Public patientNameProtect As Integer
        Public daegiTime As Integer
        Public mainAdForm As Integer
        Public adAllPic01 As String
        Public adAllPic02 As String
        Public adAllPic03 As String
        Public adAllPic04 As String
        Public adAllPic05 As String
        ''' <summary>
        ''' Printer names, serialPort and portSpeed are strings. KioskIbwonSet uses YongsuPort and
        ''' BaudRate for similar text, so the two types do not map one-to-one.
        ''' </summary>
        Public Mainprinter As String
        Public posPrinter As String
        Public serialPort As String
        Public portSpeed As String
        Public printCode As String
        Public YoungsuPall As String
        ''' <summary>
        ''' JinryoDetailBool is a String despite its name, so any true/false meaning comes from
        ''' whatever text callers store.
        ''' </summary>
        Public JinryoDetailBool As String
        Public Mcode As String
        ''' <summary>
        ''' The Kv-prefixed fields and the Kiosk-prefixed flags are all strings, so every test on
        ''' them is a text comparison chosen by callers.
        ''' </summary>
        Public Kvisit As String
        Public KvTemp As String
        Public KvWeight As String
        Public KvBtLocation As String
        Public KvBwLocation As String
        Public KvBwday As String
        Public JupsuTest As String
        Public KioskKind As String
        Public KioskType As String
        Public KioskTaxExcept As String
        Public KioskMisuExcept As String
    End Structure

    ''' <summary>
    ''' Keeps ilto, haesu and yongbup alongside o-prefixed fields of the same three types, so one
    ''' value holds two sets of those values side by side. Nothing here copies one set into the
    ''' other.
    ''' </summary>
    Public Structure JyReduceStructure
        Public jyData As jyRecord
        ''' <summary>
        ''' Auto, jrAuto and jyAuto are three separate Integers. A record that was never assigned
        ''' reads 0 in all three.
        ''' </summary>
        Public Auto As Integer
        Public jrAuto As Integer
        Public jyAuto As Integer
        Public Ymd As String
        ''' <summary>
        ''' ilto and oilto are Doubles, while haesu and ohaesu are Integers. Assigning a fractional
        ''' value to an Integer field rounds it to the nearest even number on a tie: 2.5 becomes 2.
        ''' </summary>
        Public ilto As Double
        Public haesu As Integer
        Public yongbup As String

        Public oilto As Double
        Public ohaesu As Integer
        Public oyongbup As String
        Public User As String
        Public UserDate As String
    End Structure

    ''' <summary>
    ''' 구조청구 청구건 읽어오는구조체
    ''' </summary>
    Public Structure sjReqCodeListRecord
        ''' <summary>
        ''' srlAuto and the amount fields are Doubles and Seq, Haesu and Chongto are Integers.
        ''' Initialze resets both kinds to zero and every string to empty text.
        ''' </summary>
        Public srlAuto As Double
        Public Seq As Integer
        Public hmCode As String
        Public ysCode As String
        Public yCode As String
        Public ysName As String
        Public Symd As String
        Public Eymd As String
        Public Gu As String
        Public Danga As Double
        Public Ilto As Double
        Public Haesu As Integer
        Public Chongto As Integer
        Public Kumak As Double
        Public bonKumak As Double
        Public chungKumak As Double
        Public allKumak As Double
        Public bigupKumak As Double
        Public bonTotal As Double
        Public Hanbang As String
        Public Dc As String
        Public inUser As String
        Public dcUser As String
        Public inDate As String
        Public dcDate As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        ''' <summary>
        ''' 구조청구코드구조체 초기화
        ''' </summary>
        Public Sub Initialze()
            ''구조체 빈문자열로 초기화
            Me.srlAuto = 0.0R
            ' The zero assignments only restate a structure's default. The string assignments
            ' matter, because a fresh structure's strings are Nothing and would fail a member call
            ' such as .Length until set.
            Me.Seq = 0
            Me.hmCode = ""
            Me.ysCode = ""
            Me.yCode = ""
            Me.ysName = ""
            Me.Symd = ""
            Me.Eymd = ""
            Me.Gu = ""
            Me.Danga = 0.0R
            Me.Ilto = 0.0R
            Me.Haesu = 0
            Me.Chongto = 0
            Me.Kumak = 0.0R

            ' 0R and 0.0R are the same Double zero; the suffix only fixes the literal's type.
            Me.bonKumak = 0R
            Me.chungKumak = 0.0R
            Me.allKumak = 0.0R
            Me.bigupKumak = 0.0R
            Me.bonTotal = 0.0R
            Me.Hanbang = ""
            Me.Dc = ""
            Me.inUser = ""
            Me.dcUser = ""
            Me.inDate = ""
            Me.dcDate = ""
            Me.Etc1 = ""
            Me.Etc2 = ""
            Me.Etc3 = ""
            Me.Etc4 = ""
            Me.Etc5 = ""
        End Sub
        ''' <summary>
        ''' Fills every field from a DataRow whose table has the srcl_ columns. A missing column
        ''' name raises an ArgumentException after the earlier fields are already set, leaving the
        ''' structure partly updated. Because this is a structure method, calling it on a For Each
        ''' loop variable or on another copy updates only that copy, not the stored element.
        ''' </summary>
        Public Sub dataReadFromDr(ByVal dR As DataRow)
            ' Numeric columns are assigned straight from the row by implicit conversion with no
            ' DBNull guard, so they must hold numbers. A DBNull value cannot be converted and
            ' raises an error.
            Me.srlAuto = dR.Item("srcl_srlauto")
            Me.Seq = dR.Item("srcl_seq")
            ' Text columns use Trim(value & ""): the concatenation turns DBNull into an empty
            ' string, and Trim strips leading and trailing spaces. A NULL or all-space column
            ' yields "", and "  A12 " yields "A12".
            Me.hmCode = Trim(dR.Item("srcl_hmcode") & "")

            Me.ysCode = Trim(dR.Item("srcl_yscode") & "")
            Me.yCode = Trim(dR.Item("srcl_ycode") & "")
            Me.ysName = Trim(dR.Item("srcl_ysname") & "")
            Me.Symd = Trim(dR.Item("srcl_symd") & "")
            Me.Eymd = Trim(dR.Item("srcl_eymd") & "")
            Me.Gu = Trim(dR.Item("srcl_gu") & "")
            Me.Danga = dR.Item("srcl_danga")
            Me.Ilto = dR.Item("srcl_ilto")
            ' Haesu and Chongto are Integers, so a fractional column value is rounded to
            ' nearest-even on assignment: 2.5 becomes 2 and 3.5 becomes 4.
            Me.Haesu = dR.Item("srcl_haesu")
            Me.Chongto = dR.Item("srcl_chongto")
            Me.Kumak = dR.Item("srcl_kumak")
            Me.bonKumak = dR.Item("srcl_bonkumak")
            Me.chungKumak = dR.Item("srcl_chungkumak")
            Me.allKumak = dR.Item("srcl_allkumak")
            Me.bigupKumak = dR.Item("srcl_bigupkumak")
            Me.bonTotal = dR.Item("srcl_bontotal")
            Me.Hanbang = Trim(dR.Item("srcl_hanbang") & "")
            Me.Dc = Trim(dR.Item("srcl_dc") & "")
            Me.inUser = Trim(dR.Item("srcl_inuser") & "")
            Me.dcUser = Trim(dR.Item("srcl_dcuser") & "")
            Me.inDate = Trim(dR.Item("srcl_indate") & "")
            Me.dcDate = Trim(dR.Item("srcl_dcdate") & "")
            Me.Etc1 = Trim(dR.Item("srcl_etc1") & "")
            Me.Etc2 = Trim(dR.Item("srcl_etc2") & "")
            Me.Etc3 = Trim(dR.Item("srcl_etc3") & "")
            Me.Etc4 = Trim(dR.Item("srcl_etc4") & "")
            Me.Etc5 = Trim(dR.Item("srcl_etc5") & "")

        End Sub
    End Structure

    ''' <summary>
    ''' 구조청구 목록 읽어오는 구조체
    ''' </summary>
    Public Structure sjReqListRecord
        ''' <summary>
        ''' Auto is the only numeric scalar field. Every other scalar field is a string, and
        ''' CodeRecords carries the nested code rows.
        ''' </summary>
        Public Auto As Double
        Public Number As String
        Public Saup As String
        Public Weibgu As String

        Public Chart As String
        Public Yuhyung As String
        Public Jongbl As String
        Public Symd As String
        Public Eymd As String

        Public Gubun As String
        Public Suname As String
        Public birthDay As String
        Public Sex As String
        Public sjYuhyung As String
        Public Kwamok As String
        Public Dc As String
        Public inUser As String
        Public dcUser As String
        Public inDate As String
        Public dcDate As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String

        Public sndNumber As String
        Public sndUser As String
        Public sndDate As String
        Public acNumber As String
        Public acUser As String
        Public acDate As String
        Public Api As String
        ''' <summary>
        ''' CodeRecords holds value-type elements, so writing CodeRecords(i).Seq changes that
        ''' element in place. A copy of this list record still shares the same array with the
        ''' original.
        ''' </summary>
        Public CodeRecords() As sjReqCodeListRecord
        ''' <summary>
        ''' 구조청구목록구조체 초기화
        ''' </summary>
        Public Sub Initialze()
            ''구조체 빈문자열로 초기화
            Me.Auto = 0.0R
            ' Strings are set to empty text so callers can concatenate or compare them without
            ' checking for Nothing.
            Me.Number = ""
            Me.Saup = ""
            Me.Weibgu = ""
            Me.Chart = ""
            Me.Yuhyung = ""
            Me.Jongbl = ""
            Me.Symd = ""
            Me.Eymd = ""
            Me.Gubun = ""
            Me.Suname = ""
            Me.birthDay = ""
            Me.Sex = ""
            Me.sjYuhyung = ""
            Me.Kwamok = ""
            Me.Dc = ""
            Me.inUser = ""
            Me.dcUser = ""
            Me.inDate = ""
            Me.dcDate = ""
            Me.Etc1 = ""
            Me.Etc2 = ""
            Me.Etc3 = ""
            Me.Etc4 = ""
            Me.Etc5 = ""
            Me.sndNumber = ""
            Me.sndUser = ""
            Me.sndDate = ""
            Me.acNumber = ""
            Me.acUser = ""
            Me.acDate = ""
            Me.Api = ""
            ' Setting CodeRecords to Nothing first makes the ReDim Preserve below build a fresh
            ' one-element array instead of keeping earlier rows. After Initialze,
            ' UBound(CodeRecords) is 0, and that lone element is a default record whose strings
            ' are still Nothing because its own Initialze has not run.
            Me.CodeRecords = Nothing
            ReDim Preserve Me.CodeRecords(0)
        End Sub
        ''' <summary>
        ''' Reads the srl_ columns of one row into the list fields and never touches CodeRecords.
        ''' Code rows loaded earlier, or the single empty element left by Initialze, survive a
        ''' reread and must be reset separately when the row changes.
        ''' </summary>
        Public Sub dataReadFromDr(ByVal dR As DataRow)
            ' Auto is read with no DBNull guard and must hold a number. The text columns below go
            ' through Trim(value & ""), so a NULL becomes an empty string.
            Me.Auto = dR.Item("srl_auto")
            Me.Number = Trim(dR.Item("srl_number") & "")
            Me.Saup = Trim(dR.Item("srl_saup") & "")
            Me.Weibgu = Trim(dR.Item("srl_weibgu") & "")
            Me.Chart = Trim(dR.Item("srl_chart") & "")
            Me.Yuhyung = Trim(dR.Item("srl_yuhyung") & "")
            Me.Jongbl = Trim(dR.Item("srl_jongbl") & "")
            Me.Symd = Trim(dR.Item("srl_symd") & "")
            Me.Eymd = Trim(dR.Item("srl_eymd") & "")
            Me.Gubun = Trim(dR.Item("srl_gubun") & "")
            Me.Suname = Trim(dR.Item("srl_suname") & "")
            Me.birthDay = Trim(dR.Item("srl_birthday") & "")
            Me.Sex = Trim(dR.Item("srl_sex") & "")
            Me.sjYuhyung = Trim(dR.Item("srl_sjyuhyung") & "")
            Me.Kwamok = Trim(dR.Item("srl_kwamok") & "")
            Me.Dc = Trim(dR.Item("srl_dc") & "")
            Me.inUser = Trim(dR.Item("srl_inuser") & "")
            Me.dcUser = Trim(dR.Item("srl_dcuser") & "")
            Me.inDate = Trim(dR.Item("srl_indate") & "")
            Me.dcDate = Trim(dR.Item("srl_dcdate") & "")
            Me.Etc1 = Trim(dR.Item("srl_etc1") & "")
            Me.Etc2 = Trim(dR.Item("srl_etc2") & "")
            Me.Etc3 = Trim(dR.Item("srl_etc3") & "")
            Me.Etc4 = Trim(dR.Item("srl_etc4") & "")
            Me.Etc5 = Trim(dR.Item("srl_etc5") & "")
            Me.sndNumber = Trim(dR.Item("srl_sndnumber") & "")
            Me.sndUser = Trim(dR.Item("srl_snduser") & "")
            Me.sndDate = Trim(dR.Item("srl_snddate") & "")
            Me.acNumber = Trim(dR.Item("srl_acnumber") & "")
            Me.acUser = Trim(dR.Item("srl_acuser") & "")
            Me.acDate = Trim(dR.Item("srl_acdate") & "")
            ' Api is filled from the srl_acapi column, so here the field name and the column name
            ' differ.
            Me.Api = Trim(dR.Item("srl_acapi") & "")
        End Sub
    End Structure

    ''' <summary>
    ''' Holds string attributes plus Tejang and seven Double Danga fields. AddPct, MinusPct and Age
    ''' are strings, so any percentage or age arithmetic needs parsing by callers.
    ''' </summary>
    Public Structure hjkStructure
        Public Code As String
        Public Ymd As String
        Public yCode As String
        Public korMyung As String
        Public engMyung As String
        Public Tejang As Double
        Public boGu As String
        Public boGasan As String
        Public jbGu As String
        Public jbGasan As String
        Public sjGu As String
        Public sjGasan As String
        Public GhCheck As String
        Public SmCheck As String
        Public NaiCheck As String
        Public XrayCheck As String
        Public MaCheck As String
        Public yCodeCheck As String
        ''' <summary>
        ''' The Danga fields come in bo and jb groups of three (plain, K and S), plus IlDanga. They
        ''' are independent values, and nothing here derives one from another.
        ''' </summary>
        Public BoDanga As Double
        Public BoKDanga As Double
        Public BoSDanga As Double
        Public jbDanga As Double
        Public JbKDanga As Double
        Public JbSDanga As Double
        Public IlDanga As Double
        Public NoinCheck As String
        Public Extend As String
        Public Daeche As String
        Public Username As String
        Public AddPct As String
        Public MinusPct As String
        Public Dur As String
        Public Age As String
        Public ageDanwi As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String

#Region "   Initialize"
        ''' <summary>
        ''' Resets every field, with Tejang and each Danga set to 0.0, so a reused instance keeps
        ''' nothing from an earlier item. Call it on a fresh instance when callers expect empty
        ''' strings rather than Nothing.
        ''' </summary>
        Public Sub Initialize()
            Code = ""
            Ymd = ""
            yCode = ""
            korMyung = ""
            engMyung = ""
            Tejang = 0.0R
            boGu = ""
            boGasan = ""
            jbGu = ""
            jbGasan = ""
            sjGu = ""
            sjGasan = ""
            GhCheck = ""
            SmCheck = ""
            NaiCheck = ""
            XrayCheck = ""
            MaCheck = ""
            yCodeCheck = ""
            BoDanga = 0.0R
            BoKDanga = 0.0R
            BoSDanga = 0.0R
            jbDanga = 0.0R
            JbKDanga = 0.0R
            JbSDanga = 0.0R
            IlDanga = 0.0R
            NoinCheck = ""
            Extend = ""
            Daeche = ""
            Username = ""
            AddPct = ""
            MinusPct = ""
            Dur = ""
            Age = ""
            ageDanwi = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""

        End Sub
#End Region
    End Structure

    ''' <summary>
    ''' Mixes types: Haesu, Ilto, Day, MinIlto and AddIlto are strings, while MaxIlto and childIlto1
    ''' to childIlto4 are Doubles. A MinIlto of "0.5" must be parsed before it can be compared with
    ''' a MaxIlto of 3.0.
    ''' </summary>
    Public Structure hysStructure
        Public Code As String
        Public hmCode As String
        Public Yakgu As String
        Public sutakGu As String
        Public Yoyangno As String
        Public Bunryu As String
        Public Danwi As String
        Public DCode As String
        Public Haesu As String
        Public Ilto As String
        Public Day As String
        Public buCode As String
        Public skCode As String
        Public Jungji As String
        Public Yewe As String
        Public gmCode As String
        Public Amp As String
        Public DayCheck As String
        Public HaesuCheck As String
        Public Yongbup As String
        Public Jobang As String
        Public Chamgo As String
        Public Sungbun As String
        Public Username As String
        Public Minwg As String
        Public Maxwg As String
        Public Addwg As String
        Public MinIlto As String
        Public AddIlto As String
        Public WeChk As String
        Public spCode As String
        Public hChk As String
        Public notLDRG As String
        Public Bigup As String
        Public boHoon As String
        Public Jinchal As String
        ''' <summary>
        ''' MaxIlto and the four childIlto fields default to 0, which callers cannot tell apart from
        ''' a stored zero.
        ''' </summary>
        Public MaxIlto As Double
        Public notJumsu As String
        Public childIlto1 As Double
        Public childIlto2 As Double
        Public childIlto3 As Double
        Public childIlto4 As Double
        Public subChk As String
        Public Basis As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
#Region "Initialize"
        ''' <summary>
        ''' Sets every string field to "" and the five Double fields to 0.0, so no value from a
        ''' previous use survives.
        ''' </summary>
        Public Sub Initialize()
            Code = ""
            hmCode = ""
            Yakgu = ""
            sutakGu = ""
            Yoyangno = ""
            Bunryu = ""
            Danwi = ""
            DCode = ""
            Haesu = ""
            Ilto = ""
            Day = ""
            buCode = ""
            skCode = ""
            Jungji = ""
            Yewe = ""
            gmCode = ""
            Amp = ""
            DayCheck = ""
            HaesuCheck = ""
            Yongbup = ""
            Jobang = ""
            Chamgo = ""
            Sungbun = ""
            Username = ""
            Minwg = ""
            Maxwg = ""
            Addwg = ""
            MinIlto = ""
            AddIlto = ""
            WeChk = ""
            spCode = ""
            hChk = ""
            notLDRG = ""
            Bigup = ""
            boHoon = ""
            Jinchal = ""
            MaxIlto = 0.0R
            notJumsu = ""
            childIlto1 = 0.0R
            childIlto2 = 0.0R
            childIlto3 = 0.0R
            childIlto4 = 0.0R
            subChk = ""
            Basis = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
        End Sub
#End Region
    End Structure

    ''' <summary>
    ''' Holds one record as flat text: identity and date fields, field1 to field100, five fftext and
    ''' ten ffsign strings, plus two byte arrays. There is no reset method, so unassigned strings
    ''' are Nothing.
    ''' </summary>
    Public Structure CommonformRecord
        Public Auto As Integer
        Public Chart As String
        Public SuName As String
        Public Doctor As String

        Public Yuhyung As String
        Public weibgu As String
        Public Jinchal As String
        Public bsCode As String
        Public Sex As String
        Public Age As String
        Public Ibymd As String

        Public Ibtime As String
        Public Saup As String
        Public Gaewol As String
        Public Teymd As String
        Public birthday As String
        Public WriteYmd As String
        Public WriteTime As String

        ''' <summary>
        ''' Dates and times are kept as separate strings in pairs such as Balymd and Baltime, so
        ''' combining them into one moment is left to callers.
        ''' </summary>
        Public Balymd As String
        Public Baltime As String
        Public Score As String
        Public InUser As String
        Public UpUser As String
        Public Update As String
        Public DcUser As String
        Public DcDate As String
        Public Dc As String
        Public DcSign As String
        Public PainFps As String
        Public Muhak As String
        Public Complete As String

        Public field1 As String
        Public field2 As String
        Public field3 As String
        Public field4 As String
        Public field5 As String
        Public field6 As String
        Public field7 As String
        Public field8 As String
        Public field9 As String
        Public field10 As String
        Public field11 As String
        Public field12 As String
        Public field13 As String
        Public field14 As String
        Public field15 As String
        Public field16 As String
        Public field17 As String
        Public field18 As String
        Public field19 As String
        Public field20 As String
        Public field21 As String
        Public field22 As String
        Public field23 As String
        Public field24 As String
        Public field25 As String
        Public field26 As String
        Public field27 As String
        Public field28 As String
        Public field29 As String
        Public field30 As String
        Public field31 As String
        Public field32 As String
        Public field33 As String
        Public field34 As String
        Public field35 As String
        Public field36 As String
        Public field37 As String
        Public field38 As String
        Public field39 As String
        Public field40 As String
        Public field41 As String
        Public field42 As String
        Public field43 As String
        Public field44 As String
        Public field45 As String
        Public field46 As String
        Public field47 As String
        Public field48 As String
        Public field49 As String
        Public field50 As String
        Public field51 As String
        Public field52 As String
        Public field53 As String
        Public field54 As String
        Public field55 As String
        Public field56 As String
        Public field57 As String
        Public field58 As String
        Public field59 As String
        Public field60 As String
        Public field61 As String
        Public field62 As String
        Public field63 As String
        Public field64 As String
        Public field65 As String
        Public field66 As String
        Public field67 As String
        Public field68 As String
        Public field69 As String
        Public field70 As String
        Public field71 As String
        Public field72 As String
        Public field73 As String
        Public field74 As String
        Public field75 As String
        Public field76 As String
        Public field77 As String
        Public field78 As String
        Public field79 As String
        Public field80 As String
        Public field81 As String
        Public field82 As String
        Public field83 As String
        Public field84 As String
        Public field85 As String
        Public field86 As String
        Public field87 As String
        Public field88 As String
        Public field89 As String
        Public field90 As String
        Public field91 As String
        Public field92 As String
        Public field93 As String
        Public field94 As String
        Public field95 As String
        Public field96 As String
        Public field97 As String
        Public field98 As String
        Public field99 As String
        Public field100 As String

        ''' <summary>
        ''' field() is a separate array, not a view of field1 to field100. It starts as Nothing and
        ''' must be sized with ReDim before use, and writing field(5) leaves field5 unchanged, and
        ''' the reverse.
        ''' </summary>
        Public field() As String
        Public fftext1 As String
        Public fftext2 As String
        Public fftext3 As String
        Public fftext4 As String
        Public fftext5 As String

        Public ffsign1 As String
        Public ffsign2 As String
        Public ffsign3 As String
        Public ffsign4 As String
        Public ffsign5 As String
        Public ffsign6 As String
        Public ffsign7 As String
        Public ffsign8 As String
        Public ffsign9 As String
        Public ffsign10 As String

        Public ffinSign As String
        Public gubun As String
        Public Sebugubun As String

        ''' <summary>
        ''' ITB and ITBDoctor are Nothing until assigned and are shared by reference when the record
        ''' is copied.
        ''' </summary>
        Public ITB() As Byte
        Public ITBDoctor() As Byte

        Public ffupSign As String
        Public ffetc01 As String
        Public ffetc02 As String
        Public ffetc03 As String
        Public ffetc04 As String
        Public ffetc05 As String
        Public UserID As String
    End Structure

    ''' <summary>
    ''' Every field, including Kumak and the dates, is a string, and there is no reset method.
    ''' Amounts must be parsed by callers, and an unassigned field is Nothing rather than "".
    ''' </summary>
    Public Structure MediCardRecord
        Public Ymd As String
        Public Number As String
        Public Weibgu As String
        Public Chart As String
        Public Yuhyung As String
        Public Suname As String
        Public AprvNo As String
        Public AprvYmd As String
        Public Kumak As String
        Public Saup As String
        Public Jinchal As String
        Public AcquiredCD As String
        Public AprvCancel As String
        Public PayID As String
        Public snAuto As String
    End Structure

    ''' <summary>
    ''' 진료실 인수인계 구조체
    ''' </summary>
    Public Structure JinInsu
        ''' <summary>
        ''' HKum is a two-dimensional array that starts as Nothing and must be sized with ReDim
        ''' HKum(a, b) before any element is used. A copy of JinInsu shares the same array.
        ''' </summary>
        Public HKum(,) As hKumakRecord
        Public ChongKumak As Double
        Public BonKumak As Double
        Public ChungKumak As Double
        Public BigubKumak As Double
        ''' <summary>
        ''' Toyak is a Byte, so it holds only 0 to 255. Assigning 256 or a negative value raises an
        ''' OverflowException.
        ''' </summary>
        Public Toyak As Byte
        Public Jy As String
        Public Cherbang As String
        ''' <summary>
        ''' JinchalKumak and tKumak1 to tKumak20 are independent Doubles. ChongKumak is stored, not
        ''' computed from them here, so callers keep any totals consistent.
        ''' </summary>
        Public JinchalKumak As Double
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
        Public tKumak11 As Double
        Public tKumak12 As Double
        Public tKumak13 As Double
        Public tKumak14 As Double
        Public tKumak15 As Double
        Public tKumak16 As Double
        Public tKumak17 As Double
        Public tKumak18 As Double
        Public tKumak19 As Double
        Public tKumak20 As Double

    End Structure
#End Region
End Class
