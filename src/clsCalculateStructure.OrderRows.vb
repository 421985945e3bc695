' Converts one database row into a value-type record, jyRecord, whose public fields can be read
' directly instead of by column name. A caller passes a DataRow to the constructor. The
' constructor reads each named column through a local lambda that turns DBNull into Nothing, then
' stores the result in the matching field. The text columns it reads become trimmed strings and
' never Nothing, while numeric columns are converted implicitly, so a null becomes zero. No state
' is shared between instances and nothing else is called, so the only requirement is that the
' row's table holds every column the constructor reads.
Partial Public Class clsCalculateStructure

#Region "structure"
    ''' <summary>
    ''' Because this is a Structure, each assignment or argument pass copies all the fields, so
    ''' editing a copy does not change the original. Members declared with Dim inside a Structure
    ''' are Public.
    ''' </summary>
    Public Structure jyRecord
        ''' <summary>
        ''' The row must come from a table that contains every column read below. DataRow.Item
        ''' throws ArgumentException for an unknown column name, so one absent column aborts the
        ''' whole construction. A jyRecord made with the implicit parameterless constructor instead
        ''' has Nothing strings and zero numbers, unlike the empty strings produced here.
        ''' </summary>
        Sub New(dRc As DataRow)
            ' This lambda is untyped, so it takes and returns Object. It maps DBNull.Value to
            ' Nothing and passes any other value through unchanged, which leaves every type
            ' conversion to the individual assignment that uses its result.
            Dim Getdata = Function(data) If(IsDBNull(data), Nothing, data)

            ' Numeric fields take the raw value. Converting Nothing to Double gives 0, so a null
            ' column and a stored zero become indistinguishable afterwards. A value that cannot be
            ' converted, such as non-numeric text, throws InvalidCastException and aborts
            ' construction.
            Me.Auto = Getdata(dRc.Item("jy_auto"))
            Me.jrAuto = Getdata(dRc.Item("jy_jrauto"))
            ' For text fields, concatenating with "" turns Nothing into an empty string before
            ' Trim runs, so DBNull yields "" rather than Nothing. For example, "  A01 " becomes
            ' "A01". A numeric column read this way is first formatted as text by the
            ' concatenation.
            Me.Saup = Trim(Getdata(dRc.Item("jy_saup")) & "")
            Me.Weibgu = Trim(Getdata(dRc.Item("jy_weibgu")) & "")
            Me.Chart = Trim(Getdata(dRc.Item("jy_chart")) & "")
            Me.Yuhyung = Trim(Getdata(dRc.Item("jy_yuhyung")) & "")
            Me.Jinchal = Trim(Getdata(dRc.Item("jy_jinchal")) & "")
            Me.Dd = Trim(Getdata(dRc.Item("jy_dd")) & "")

            ' Ymd is kept as trimmed text exactly as the column supplies it. Nothing here parses
            ' or validates it as a date.
            Me.Ymd = Trim(Getdata(dRc.Item("jy_ymd")) & "")
            ' Dup is Integer, so a fractional source value is rounded half to even on conversion:
            ' 2.5 becomes 2 and 3.5 becomes 4. A value beyond the Integer range throws
            ' OverflowException.
            Me.Dup = Getdata(dRc.Item("jy_dup"))
            Me.mcAuto = Getdata(dRc.Item("jy_mcauto"))
            Me.ysCode = Trim(Getdata(dRc.Item("jy_yscode")) & "")

            Me.Myung = Trim(Getdata(dRc.Item("jy_myung")) & "")
            Me.Gu = Trim(Getdata(dRc.Item("jy_gu")) & "")
            Me.Wecode = Trim(Getdata(dRc.Item("jy_wecode")) & "")
            Me.hCode = Trim(Getdata(dRc.Item("jy_hcode")) & "")
            Me.mCode = Trim(Getdata(dRc.Item("jy_mcode")) & "")
            ' Danga and Jumsu are Doubles and keep fractions. Unlike the Integer fields, no
            ' rounding happens on this path.
            Me.Danga = Getdata(dRc.Item("jy_danga"))
            Me.Jumsu = Getdata(dRc.Item("jy_jumsu"))
            Me.Ilto = Getdata(dRc.Item("jy_ilto"))
            ' Haesu and Chongto are Integer, so the rounding and overflow rules described for Dup
            ' apply to them too. Ilto, assigned just above, stays a Double.
            Me.Haesu = Getdata(dRc.Item("jy_haesu"))
            Me.Chongto = Getdata(dRc.Item("jy_chongto"))
            Me.Htoyak = Getdata(dRc.Item("jy_htoyak"))
            Me.Yongbup = Trim(Getdata(dRc.Item("jy_yongbup")) & "")
            Me.Extendcode = Trim(Getdata(dRc.Item("jy_extendcode")) & "")
            Me.Gyobu = Getdata(dRc.Item("jy_gyobu"))
            Me.Kumak = Getdata(dRc.Item("jy_kumak"))
            Me.Gumsaymd = Trim(Getdata(dRc.Item("jy_gumymd")) & "")
            Me.Changeymd = Trim(Getdata(dRc.Item("jy_changeymd")) & "")
            Me.gsChk = Trim(Getdata(dRc.Item("jy_gschk")) & "")
            Me.Username = Trim(Getdata(dRc.Item("jy_username")) & "")
            Me.Giwang = Trim(Getdata(dRc.Item("jy_giwang")) & "")
            Me.dpGubun = Trim(Getdata(dRc.Item("jy_dpgubun")) & "")
            Me.dpCode = Trim(Getdata(dRc.Item("jy_dpcode")) & "")
            Me.SutakKiho = Trim(Getdata(dRc.Item("jy_sutakkiho")) & "")
            Me.Send = Trim(Getdata(dRc.Item("jy_send")) & "")
            Me.bCode = Trim(Getdata(dRc.Item("jy_bcode")) & "")
            Me.jCode = Trim(Getdata(dRc.Item("jy_jcode")) & "")
            Me.buBCode = Trim(Getdata(dRc.Item("jy_bubcode")) & "")
            Me.Chamgo = Trim(Getdata(dRc.Item("jy_chamgo")) & "")
            Me.Bs = Trim(Getdata(dRc.Item("jy_bs")) & "")
            ' These five Double fields follow the same null-to-zero rule, so any sum over them
            ' counts a missing value as 0.
            Me.rIlto = Getdata(dRc.Item("jy_rilto"))
            Me.mIlto = Getdata(dRc.Item("jy_milto"))
            Me.lIlto = Getdata(dRc.Item("jy_lilto"))
            Me.dIlto = Getdata(dRc.Item("jy_dilto"))
            Me.bIlto = Getdata(dRc.Item("jy_bilto"))
            Me.ybChasu = Trim(Getdata(dRc.Item("jy_ybchasu")) & "")
            Me.Etc1 = Trim(Getdata(dRc.Item("jy_etc1")) & "")
            Me.Etc2 = Trim(Getdata(dRc.Item("jy_etc2")) & "")
            Me.Etc3 = Trim(Getdata(dRc.Item("jy_etc3")) & "")
            Me.Etc4 = Trim(Getdata(dRc.Item("jy_etc4")) & "")
            Me.Etc5 = Trim(Getdata(dRc.Item("jy_etc5")) & "")
            Me.DC = Trim(Getdata(dRc.Item("jy_dc")) & "")

            ' OrderDay stays text, while OrderChongto and OrderCount below are Integer and round
            ' as Dup does.
            Me.OrderDay = Trim(Getdata(dRc.Item("jy_orderday")) & "")
            Me.OrderChongto = Getdata(dRc.Item("jy_orderchongto"))
            Me.OrderCount = Getdata(dRc.Item("jy_ordercount"))
            Me.TewonYak = Trim(Getdata(dRc.Item("jy_tewonyak")) & "")

            ' Each o-prefixed field here is read from the column with the jy_o prefix. oIlto is a
            ' Double while oHaesu and oChongto are Integer, which matches the types of the
            ' unprefixed fields of the same name.
            Me.oGu = Trim(Getdata(dRc.Item("jy_ogu")) & "")
            Me.oWecode = Trim(Getdata(dRc.Item("jy_owecode")) & "")
            Me.oIlto = Getdata(dRc.Item("jy_oilto"))
            Me.oHaesu = Getdata(dRc.Item("jy_ohaesu"))
            Me.oChongto = Getdata(dRc.Item("jy_ochongto"))
            Me.oYongbup = Trim(Getdata(dRc.Item("jy_oyongbup")) & "")
            Me.oSimya = Trim(Getdata(dRc.Item("jy_osimya")) & "")
            Me.oGonghyu = Trim(Getdata(dRc.Item("jy_ogonghyu")) & "")
            Me.oStat = Trim(Getdata(dRc.Item("jy_ostat")) & "")
            Me.oGsChk = Trim(Getdata(dRc.Item("jy_ogschk")) & "")
            Me.oExtendcode = Trim(Getdata(dRc.Item("jy_oextendcode")) & "")
            Me.oChamgo = Trim(Getdata(dRc.Item("jy_ochamgo")) & "")
            Me.oGiwang = Trim(Getdata(dRc.Item("jy_ogiwang")) & "")
            Me.odpGubun = Trim(Getdata(dRc.Item("jy_odpgubun")) & "")
            Me.odpCode = Trim(Getdata(dRc.Item("jy_odpcode")) & "")
            Me.oSend = Trim(Getdata(dRc.Item("jy_osend")) & "")

            ' The date, user and certificate groups are all plain trimmed strings. An unset column
            ' therefore reads as "", so callers must test for empty text rather than Nothing.
            Me.docDate = Trim(Getdata(dRc.Item("jy_docdate")) & "")
            Me.dcDate = Trim(Getdata(dRc.Item("jy_dcdate")) & "")
            Me.puDate = Trim(Getdata(dRc.Item("jy_pudate")) & "")
            Me.actDate = Trim(Getdata(dRc.Item("jy_actdate")) & "")


            Me.docUser = Trim(Getdata(dRc.Item("jy_docuser")) & "")
            Me.upUser = Trim(Getdata(dRc.Item("jy_upuser")) & "")
            Me.dcUser = Trim(Getdata(dRc.Item("jy_dcuser")) & "")
            Me.puUser = Trim(Getdata(dRc.Item("jy_puuser")) & "")
            Me.actUser = Trim(Getdata(dRc.Item("jy_actuser")) & "")

            Me.inCert = Trim(Getdata(dRc.Item("jy_incert")) & "")
            Me.docCert = Trim(Getdata(dRc.Item("jy_doccert")) & "")
            Me.upCert = Trim(Getdata(dRc.Item("jy_upcert")) & "")
            Me.dcCert = Trim(Getdata(dRc.Item("jy_dccert")) & "")
            Me.puCert = Trim(Getdata(dRc.Item("jy_pucert")) & "")
            Me.actCert = Trim(Getdata(dRc.Item("jy_actcert")) & "")

            ' The Etc columns carry no typing: each is stored as trimmed text, so any numeric
            ' content must be parsed by whoever reads it.
            Me.Etc6 = Trim(Getdata(dRc.Item("jy_etc6")) & "")
            Me.Etc7 = Trim(Getdata(dRc.Item("jy_etc7")) & "")
            Me.Etc8 = Trim(Getdata(dRc.Item("jy_etc8")) & "")
            Me.Etc9 = Trim(Getdata(dRc.Item("jy_etc9")) & "")

            Me.Etc10 = Trim(Getdata(dRc.Item("jy_etc10")) & "")
            Me.Etc11 = Trim(Getdata(dRc.Item("jy_etc11")) & "")
            Me.Etc12 = Trim(Getdata(dRc.Item("jy_etc12")) & "")
            Me.Etc13 = Trim(Getdata(dRc.Item("jy_etc13")) & "")
            Me.Etc14 = Trim(Getdata(dRc.Item("jy_etc14")) & "")


            Me.Etc15 = Trim(Getdata(dRc.Item("jy_etc15")) & "")
            Me.orderNumber = Trim(Getdata(dRc.Item("jy_ordernumber")) & "")
            Me.durNumber = Trim(Getdata(dRc.Item("jy_durnumber")) & "")

            Me.Etc16 = Trim(Getdata(dRc.Item("jy_etc16")) & "")
            Me.Etc17 = Trim(Getdata(dRc.Item("jy_etc17")) & "")
            Me.Etc18 = Trim(Getdata(dRc.Item("jy_etc18")) & "")
            Me.Etc19 = Trim(Getdata(dRc.Item("jy_etc19")) & "")
            Me.Etc20 = Trim(Getdata(dRc.Item("jy_etc20")) & "")

            ' dayCnt is the only Integer among the later columns. A null here becomes 0, the same
            ' as a stored zero.
            Me.dayCnt = Getdata(dRc.Item("jy_daycnt"))
            Me.ChangeOrder = Trim(Getdata(dRc.Item("jy_changeorder")) & "")

            Me.NotPulv = Trim(Getdata(dRc.Item("jy_notpulv")) & "")
            Me.oNotPulv = Trim(Getdata(dRc.Item("jy_onotpulv")) & "")

            Me.Etc21 = Trim(Getdata(dRc.Item("jy_etc21")) & "")
            Me.Etc22 = Trim(Getdata(dRc.Item("jy_etc22")) & "")
            Me.Etc23 = Trim(Getdata(dRc.Item("jy_etc23")) & "")
            Me.Etc24 = Trim(Getdata(dRc.Item("jy_etc24")) & "")
            Me.Etc25 = Trim(Getdata(dRc.Item("jy_etc25")) & "")
            Me.Etc26 = Trim(Getdata(dRc.Item("jy_etc26")) & "")
            Me.Etc27 = Trim(Getdata(dRc.Item("jy_etc27")) & "")
            Me.Etc28 = Trim(Getdata(dRc.Item("jy_etc28")) & "")
            Me.Etc29 = Trim(Getdata(dRc.Item("jy_etc29")) & "")
            Me.Etc30 = Trim(Getdata(dRc.Item("jy_etc30")) & "")

            ' JGubun and Basis, like the Etc columns, are copied as trimmed text with no check on
            ' allowed values.
            Me.JGubun = Trim(Getdata(dRc.Item("jy_jgubun")) & "")
            Me.Basis = Trim(Getdata(dRc.Item("jy_basis")) & "")

            Me.seCode = Trim(Getdata(dRc.Item("jy_secode")) & "")
            Me.Chim = Trim(Getdata(dRc.Item("jy_chim")) & "")
            Me.Hyul1 = Trim(Getdata(dRc.Item("jy_hyul1")) & "")
            Me.Hyul2 = Trim(Getdata(dRc.Item("jy_hyul2")) & "")
            Me.Hyul3 = Trim(Getdata(dRc.Item("jy_hyul3")) & "")
            Me.Simya = Trim(Getdata(dRc.Item("jy_simya")) & "")

        End Sub

        ''' <summary>
        ''' Field types must match what the constructor's implicit conversions can produce. For
        ''' example, changing a String field to a numeric type would make a non-numeric column value
        ''' throw at construction time.
        ''' </summary>
        Dim Auto As Double
        Dim jrAuto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Dd As String
        Dim Ymd As String
        Dim Dup As Integer
        Dim mcAuto As Double
        Dim ysCode As String
        Dim Myung As String
        Dim Gu As String
        Dim Wecode As String
        Dim hCode As String
        Dim mCode As String
        Dim Danga As Double
        Dim Jumsu As Double
        Dim Ilto As Double
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim Htoyak As Double
        Dim Yongbup As String
        Dim Extendcode As String
        Dim Gyobu As Integer
        Dim Kumak As Double
        Dim Gumsaymd As String
        Dim Changeymd As String
        Dim gsChk As String
        Dim Username As String
        Dim Giwang As String
        Dim dpGubun As String
        Dim dpCode As String
        Dim SutakKiho As String
        Dim Send As String
        Dim bCode As String
        Dim jCode As String
        Dim buBCode As String
        Dim Chamgo As String
        Dim Bs As String
        Dim rIlto As Double
        Dim mIlto As Double
        Dim lIlto As Double
        Dim dIlto As Double
        Dim bIlto As Double
        Dim ybChasu As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim DC As String

        Dim OrderDay As String
        Dim OrderChongto As Integer
        Dim OrderCount As Integer
        Dim TewonYak As String

        Dim oGu As String
        Dim oWecode As String
        Dim oIlto As Double
        Dim oHaesu As Integer
        Dim oChongto As Integer
        Dim oYongbup As String
        Dim oSimya As String
        Dim oGonghyu As String
        Dim oStat As String
        Dim oGsChk As String
        Dim oExtendcode As String
        Dim oChamgo As String
        Dim oGiwang As String
        Dim odpGubun As String
        Dim odpCode As String
        Dim oSend As String

        Dim docDate As String
        Dim dcDate As String
        Dim puDate As String
        Dim actDate As String

        Dim docUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim puUser As String
        Dim actUser As String

        Dim inCert As String
        Dim docCert As String
        Dim upCert As String
        Dim dcCert As String
        Dim puCert As String
        Dim actCert As String

        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String

        Dim Etc10 As String
        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String

        Dim Etc15 As String
        Dim orderNumber As String
        Dim durNumber As String

        Dim Etc16 As String
        Dim Etc17 As String
        Dim Etc18 As String
        Dim Etc19 As String
        Dim Etc20 As String
        Dim dayCnt As Integer
        Dim ChangeOrder As String
        Dim NotPulv As String
        Dim oNotPulv As String

        Dim Etc21 As String
        Dim Etc22 As String
        Dim Etc23 As String
        Dim Etc24 As String
        Dim Etc25 As String
        Dim Etc26 As String
        Dim Etc27 As String
        Dim Etc28 As String
        Dim Etc29 As String
        Dim Etc30 As String

        Dim JGubun As String
        Dim Basis As String

        Dim seCode As String
        Dim Chim As String
        Dim Hyul1 As String
        Dim Hyul2 As String
        Dim Hyul3 As String
        Dim Dual As String
        Dim Simya As String

    End Structure
#End Region

End Class
