' Declares the structures that the review calculation fills and passes between its methods. They
' range from single rows of codes, quantities and amounts up to rvCalculateStructure, which holds
' a subject record, a swRecord, an array of detail records and other nested records in one value.
' Most structures have an Initialize method that gives every field a known start: 0 for numbers,
' False for Booleans, and "" or a fixed "0" or "N" for strings. It also rebuilds each array as a
' fresh one-slot or 301-slot array. Because these are value types, assigning one copies its scalar
' fields, while its array fields still point at the same arrays in both copies.
Partial Public Class clsCalculateStructure
    'rvTrStructure
    Partial Public Structure rvTrStructure

        ''' <summary>
        ''' Resets this row in place. Without this call a new structure's String fields hold
        ''' Nothing, and calling members such as Trim or Length on them would throw. After the call
        ''' each of them is "". Call it on the variable or array element itself, for example
        ''' rows(i).Initialize(). Calling it on a copy returned by a function or property resets
        ''' only that copy.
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
            ' Seq and odrSeq are numeric and reset to 0, unlike rvIndex just above, which is a
            ' string reset to "". A blank row therefore has sequence 0 and an empty index.
            Seq = 0
            odrSeq = 0
            autoSuga = ""
            ysCode = ""
            yCode = ""
            ysMyung = ""
            Gu = ""
            weCode = ""
            ' The quantity fields hToyak, Ilto, Haesu and Chongto all return to 0. A row reused
            ' for another entry carries no quantity over from the previous one.
            hToyak = 0
            Ilto = 0
            Haesu = 0
            Chongto = 0
            Yongbup = ""
            yongbupName = ""
            Chamgo = ""
            Extend = ""
            dpGubun = ""
            dpCode = ""
            dpYoyangkiho = ""
            changeDate = ""
            ' Every point, price and amount field from Jumsu through bigupKumak is set back to 0
            ' here. A value added into one of them after Initialize starts from zero, not from the
            ' last row's figure.
            Jumsu = 0
            jumsuPerDanga = 0
            Danga = 0
            gasanDanga = 0
            Tejang = 0
            Kumak = 0
            Kumak1 = 0
            Kumak2 = 0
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
            inJinchal = ""
            docKind = ""
            docMeonheo = ""
            Jkymd = ""
            Yakgu = ""
            Gasan = ""
            Junyong = ""
            Sungbun = ""
            notJumsu = ""
            notLDrg = ""
            notWDrg = ""
            notDrg = ""
            notTusuk = ""
            Amp = ""
            ' originIlto and restIlto are numeric and cleared to 0, unlike the string fields
            ' around them.
            originIlto = 0
            restIlto = 0
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            ' The ten ExtraField slots are all plain strings and all reset to "".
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
        End Sub
    End Structure
    'rvPrStructure
    Public Structure rvPrStructure
        ''' <summary>
        ''' Inside a Structure, Dim declares a Public field, so every member listed here can be read
        ''' and written by any caller holding the value. Auto and rlAuto are Doubles.
        ''' </summary>
        Dim Auto As Double                      'rv_pr.auto,
        Dim rlAuto As Double                    'rv_pr.real_auto,
        Dim Saup As String                      'rv_pr.saup,
        Dim Weibgu As String                    'rv_pr.weibgu,
        Dim Chart As String                     'rv_pr.chart,
        Dim Yuhyung As String                   'rv_pr.yuhyung,
        Dim Jinchal As String                   'rv_pr.jinchal,
        Dim Dept As String                      'rv_pr.dept,
        Dim Ymd As String                       'rv_pr.ymd,
        Dim rvIndex As String                   'rv_pr.rv_indx,
        ''' <summary>
        ''' Gyobu, Seq, Gigan, Days and jojeHaesu are Integers, so they hold only whole numbers. A
        ''' fractional value has to be converted, for example with CInt, before it is stored.
        ''' </summary>
        Dim Gyobu As Integer                    'rv_pr.gyobu,
        Dim Seq As Integer                      'rv_pr.seq,
        Dim Gigan As Integer                    'rv_pr.gigan,
        Dim Days As Integer                     'rv_pr.days,
        Dim jojeHaesu As Integer                'rv_pr.joje_haesu,
        Dim ysCode As String                    'rv_pr.ys_code,
        Dim yCode As String                     'rv_pr.ycode2,
        Dim ysMyung As String                   'rv_pr.ys_myung,
        Dim Yakgu As String                     'rv_pr.yakgu,
        ''' <summary>
        ''' hToyak and Ilto are Double, so fractional values fit. Haesu and Chongto are Integer.
        ''' Converting 2.5 into Chongto with CInt stores 2, because Visual Basic rounds halves to
        ''' the even number; CInt(3.5) gives 4.
        ''' </summary>
        Dim hToyak As Double                    'rv_pr.htoyak,
        Dim Ilto As Double                      'rv_pr.ilto,
        Dim Haesu As Integer                    'rv_pr.haesu,
        Dim Chongto As Integer                  'rv_pr.chongto,
        Dim Yongbup As String                   'rv_pr.yongbup,
        ''' <summary>
        ''' yongbupName sits next to Yongbup as a separate string. Setting one does not change the
        ''' other.
        ''' </summary>
        Dim yongbupName As String               'yongbupName
        Dim Gu As String                        'rv_pr.gu,
        Dim bonGubun As String                  'rv_pr.bon_gubun,
        Dim Dc As String                        'rv_pr.dc,
        Dim inUser As String                    'rv_pr.in_user,
        Dim upUser As String                    'rv_pr.up_user,
        Dim dcUser As String                    'rv_pr.dc_user,
        Dim inDate As String                    'rv_pr.in_date,
        Dim upDate As String                    'rv_pr.up_date,
        Dim dcDate As String                    'rv_pr.dc_date,
        ''' <summary>
        ''' Etc1 through Etc10 are untyped string slots. Nothing here gives them a meaning;
        ''' Initialize only resets them to "".
        ''' </summary>
        Dim Etc1 As String                      'etc1,
        Dim Etc2 As String                      'etc2,
        Dim Etc3 As String                      'etc3,
        Dim Etc4 As String                      'etc4,
        Dim Etc5 As String                      'etc5,
        Dim Etc6 As String                      'etc6,
        Dim Etc7 As String                      'etc7,
        Dim Etc8 As String                      'etc8,
        Dim Etc9 As String                      'etc9,
        Dim Etc10 As String                     'etc10

        ''' <summary>
        ''' Resets every field declared above to its starting state: Auto, rlAuto, the Integer
        ''' counts and the Double quantities go to 0, and all strings go to "". Act on the stored
        ''' variable or array element, because a structure copy is reset independently of the
        ''' original.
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
            ' The Integer fields Gyobu, Gigan, Days and jojeHaesu have no counterpart in
            ' rvTrStructure's Initialize. They are zeroed here along with Seq.
            Gyobu = 0
            Seq = 0
            Gigan = 0
            Days = 0
            jojeHaesu = 0
            ysCode = ""
            yCode = ""
            ysMyung = ""
            Yakgu = ""
            hToyak = 0
            Ilto = 0
            Haesu = 0
            Chongto = 0
            Yongbup = ""
            yongbupName = ""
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
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""
        End Sub
    End Structure
    'rvSubjectListStructure
    Public Structure rvSubjectListStructure                                         'CreateRvhspResultCalculate
        ''' <summary>
        ''' Like the other structures, Dim makes these fields Public. Every field except itAuto,
        ''' chAuto, Hanbang and usrR is a String, including the date-like fields Ymd, Ibymd, Teymd,
        ''' Startymd, Endymd, Symd, Eymd and ldrgYmd. Comparing or sorting those dates therefore
        ''' compares text, not date values.
        ''' </summary>
        Dim Saup As String                                                              'flag,                          + weibgu,chart,yuhyung,ymd,jinchal, 
        Dim Weibgu As String                                                            'weibgu,
        Dim Chart As String                                                             'chart,                         + disArr
        Dim Yuhyung As String                                                           'yuhyung,                       + disArr
        Dim Jinchal As String                                                           'jinchal,                       + disArr
        Dim Ymd As String                                                               'ymd,
        Dim Jongbl As String                                                            'jongbl,                        + disArr
        Dim Gongsang As String                                                          'gongsang,                      + disArr
        Dim Suname As String                                                            'suname,                        + disArr(SID)
        Dim Sex As String                                                               'sex,                           + disArr
        Dim birthDay As String                                                          'birth_day,                     + disArr
        Dim Ibymd As String                                                             'ibymd,
        Dim Teymd As String                                                             'teymd,
        Dim Startymd As String                                                          'startymd,
        Dim Endymd As String                                                            'endymd,
        Dim bsCode As String                                                            'bscode,                        + disArr(대표상병이란....... 특진)
        Dim hyGubun As String                                                           'hygubun,                       + disArr(Mem, 이 값은 jinchal 따라 변경된다)
        Dim vCode As String                                                             'vcode,                         + disArr
        Dim drgIndex As String                                                          'drg_index,                     + disArr
        Dim spGubun As String                                                           'spgubun,                       + disArr
        Dim Kwamok As String                                                            'kwamok,                        + disArr
        Dim itSanghae As String                                                         'it_sanghae,                    + disArr
        Dim Symd As String                                                              's_ymd,                         + disArr
        Dim Eymd As String                                                              'e_ymd,                         + disArr
        Dim ldrgYmd As String                                                           'ldrg_ymd,                      + disArr
        Dim ldrgCode As String                                                          'ldrg_code,                     + disArr
        ''' <summary>
        ''' itAuto and chAuto are Doubles, matching the Auto fields of rvTrStructure and
        ''' rvPrStructure. Initialize resets both to 0.
        ''' </summary>
        Dim itAuto As Double                                                            'itr.auto,                      + disArr(rv_seq로 사용....마지막 청구만 해주기때문에 적용안함)
        Dim chAuto As Double                                                            'chr.auto,                      + rvIndex
        ''' <summary>
        ''' Hanbang is a Boolean and starts False after Initialize.
        ''' </summary>
        Dim Hanbang As Boolean                                                          '                               + rvIndex
        '2023년 보건복지부 시스템 개편.
        Dim bohunGubun As String                                                        'bohun_gubun                    + GetDisArrayStructure.......장애진단서발급리스트
        ''' <summary>
        ''' usrR embeds a userRecord from pelnodexVarSetup.clsVarSetup. Initialize replaces it with
        ''' a newly constructed instance instead of clearing its fields one by one.
        ''' </summary>
        Dim usrR As pelnodexVarSetup.clsVarSetup.userRecord                                  'Irow

        ''' <summary>
        ''' Clears the subject record for reuse. Most strings become "", but hyGubun, drgIndex and
        ''' itSanghae become "0". Right after Initialize, a test such as drgIndex = "0" is True
        ''' while drgIndex = "" is False. Code that checks these three fields sees the "0" case on a
        ''' fresh record, not the empty case.
        ''' </summary>
        Public Sub Initialize()
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Ymd = ""
            Jongbl = ""
            Gongsang = ""
            Suname = ""
            Sex = ""
            birthDay = ""
            Ibymd = ""
            Teymd = ""
            Startymd = ""
            Endymd = ""
            bsCode = ""
            ' hyGubun starts at "0", as do drgIndex and itSanghae below, while every other string
            ' starts at "".
            hyGubun = "0"
            vCode = ""
            drgIndex = "0"
            spGubun = ""
            Kwamok = ""
            itSanghae = "0"
            Symd = ""
            Eymd = ""
            ldrgYmd = ""
            ldrgCode = ""
            ' The numeric keys itAuto and chAuto go to 0 and Hanbang to False. A blank subject
            ' carries no key from a previous one.
            itAuto = 0
            chAuto = 0
            Hanbang = False
            bohunGubun = ""
            ' A freshly constructed userRecord replaces the old one, so no user data from the
            ' previous subject survives in this field.
            usrR = New pelnodexVarSetup.clsVarSetup.userRecord
        End Sub
    End Structure
    'rvDetailStructure
    Public Structure rvDetailStructure
        ''' <summary>
        ''' Groups one Ymd with a list record and four arrays. Each of the four array fields is a
        ''' reference held inside a value type.
        ''' </summary>
        Dim Ymd As String
        Dim rvlS As rvListStructure
        ''' <summary>
        ''' Copying a rvDetailStructure copies only the array references. After b = a, b.rvdS and
        ''' a.rvdS are the same array, and writing b.rvdS(0) also changes a.rvdS(0). Give the copy
        ''' its own arrays, for example with Clone or ReDim, before changing them independently.
        ''' </summary>
        Dim rvdS() As rvDisStructure
        Dim rvrS() As rvRefStructure
        Dim rvtS() As rvTrStructure
        Dim rvpS() As rvPrStructure
        ''' <summary>
        ''' Resets the date, the list record and all four arrays. Each array goes through the same
        ''' two steps: it is set to Nothing, then ReDim Preserve rebuilds it with upper bound 0.
        ''' With the variable already Nothing there is nothing to preserve, so the result is a new
        ''' one-element array whose slot 0 holds type defaults.
        ''' </summary>
        Public Sub Initialize()
            Ymd = ""
            ' rvlS is a field of this structure, so the call acts on rvlS itself rather than on a
            ' temporary copy.
            rvlS.Initialize()
            ' Setting the array to Nothing before the ReDim is what empties slot 0. Suppose rvdS
            ' held five entries and only ReDim Preserve rvdS(0) ran: slot 0 would keep the old
            ' first entry. Cleared first, the new slot 0 holds default values: Nothing strings and
            ' zero numbers.
            rvdS = Nothing
            ReDim Preserve rvdS(0)
            rvrS = Nothing
            ReDim Preserve rvrS(0)
            ' After this pair, rvtS.Length is 1 and UBound(rvtS) is 0. The single element has not
            ' had Initialize called on it, so its String fields are Nothing until the caller
            ' initializes or fills it.
            rvtS = Nothing
            ReDim Preserve rvtS(0)
            rvpS = Nothing
            ReDim Preserve rvpS(0)
        End Sub
    End Structure
    'userRecord이 포함된 rvCalculateStructure
    Public Structure rvCalculateStructure                                                       'CreateRvhspResultCalculate
                                                                                                'InitialSettingHspAutoJungSanJijungtRecord
        Dim suJungji As String
                                                                                                'rvCalculateStructure                                    rvcs.
        Dim mediIlsu As Integer                                                                 'rvs.medicineIlsu                             medi_ilsu
        ''' <summary>
        ''' jinryoIlsu is an Integer day count, like mediIlsu and toyakIlsu. Initialize sets all
        ''' three to 0.
        ''' </summary>
        Dim jinryoIlsu As Integer                                                               '                                             jinryo_ilsu
                                                                                                'GetDispositionInfo.dinInfoS                  
        Dim toyakIlsu As Integer                                                                '                                             toyak_ilsu
        ''' <summary>
        ''' Jinchal and Firstymd are plain strings reset to "". This Jinchal is separate storage
        ''' from rvslS.Jinchal, so setting one does not update the other.
        ''' </summary>
        Dim Jinchal As String                                                                   '                                             jinchal
        Dim Firstymd As String                                                                  '                                             firstymd
        ''' <summary>
        ''' rvslS is embedded by value. Writing rvcs.rvslS.Chart through a variable changes only
        ''' this record's copy. The same write through a property or function result would change a
        ''' temporary instead.
        ''' </summary>
        Dim rvslS As rvSubjectListStructure
        Dim wjR As wjtRecord                                                                    ' 현재 찾은 JungSan을 지정, UpdateJungSanJidt, CSPrvHsp......
        Dim itR As ittRecord
        Dim swR As swRecord
        Dim rvilS As rvInListStructure
        ''' <summary>
        ''' Each element of rvdS is a full rvDetailStructure with its own four arrays. Initialize
        ''' leaves one element whose arrays are still Nothing.
        ''' </summary>
        Dim rvdS() As rvDetailStructure
        Dim cdsR As calculateDataSetRecord
                                                                                                'As GetUserInfoRecord
        Dim usrR As pelnodexVarSetup.clsVarSetup.userRecord

        ''' <summary>
        ''' Resets the whole calculation record in one call. The scalar fields go to 0 or "". Each
        ''' nested record is then reset through its own Initialize. rvdS becomes a one-slot array,
        ''' and usrR gets a fresh userRecord. Slot 0 of rvdS is not initialized here: its Ymd and
        ''' its four arrays are Nothing, so rvdS(0).rvtS(0) throws NullReferenceException until
        ''' rvdS(0).Initialize() has run.
        ''' </summary>
        Public Sub Initialize()
            suJungji = ""
            mediIlsu = 0
            jinryoIlsu = 0
            toyakIlsu = 0
            Jinchal = ""
            Firstymd = ""
            ' These calls modify the nested fields in place because each one is accessed as a
            ' field of Me, not as a copy. For rvslS the effect is the reset described in
            ' rvSubjectListStructure.Initialize, including the "0" defaults.
            rvslS.Initialize()
            wjR.Initialize()
            itR.Initialize()
            swR.Initialize()
            rvilS.Initialize()
            ' The Nothing-then-ReDim pair drops all earlier detail entries. Other copies of this
            ' structure that shared the old array still see its previous contents.
            rvdS = Nothing
            ReDim Preserve rvdS(0)
            cdsR.Initialize()
            ' usrR gets a new instance, as in rvSubjectListStructure. The two userRecord fields
            ' are independent: rvcs.usrR and rvcs.rvslS.usrR are reset separately and can hold
            ' different values.
            usrR = New pelnodexVarSetup.clsVarSetup.userRecord
        End Sub
    End Structure
    'JungSan Check....
    Public Structure wysRecord
        ''' <summary>
        ''' Like the other structures, these Dim fields are Public. ReadResult is the one field that
        ''' Initialize sets to "N" rather than "" or "0".
        ''' </summary>
        Dim ReadResult As String                                        'char;
        Dim Code As String                                              'String;
        Dim hCode As String                                             'String;
        Dim mCode As String                                             'String;
        Dim Yakgu As String                                             'String;
        Dim Sutakgu As String                                           'String;
        Dim Yoyangno As String                                          'String;
        Dim Gasan As String                                             'String;
        Dim Bunryu As String                                            'String;
        Dim Danwi As String                                             'String;
        Dim Dcode As String                                             'String;
        ''' <summary>
        ''' Haesu and Chongto are Integer while Ilto is Double, the same shape as in rvPrStructure.
        ''' Values copied between the two structures keep their types without conversion.
        ''' </summary>
        Dim Haesu As Integer                                            'Integer;
        Dim Ilto As Double                                              'Real;
        Dim Chongto As Integer                                          'Integer;
        Dim buCode As String                                            'String;
        Dim bubCode As String                                           'String;
        Dim skCode As String                                            'String;
        Dim Jungji As String                                            'String;
        Dim Yewe As String                                              'String;
        Dim gmCode As String                                            'String;
        Dim Amp As String                                               'String;
        Dim dayCheck As String                                          'String;
        Dim dayChk As Integer                                           'Integer;
        Dim haesuChk As Integer                                         'Integer;
        Dim Yongbup As String                                           'String;
        Dim Jobang As String                                            'String;
        Dim Chamgo As String                                            'String;
        Dim Ymd As String                                               'String;
        Dim yCode As String                                             'String;
        Dim korMyung As String                                          'String;
        Dim engMyung As String                                          'String;
        ''' <summary>
        ''' Danga, kDanga, sDanga and Tejang are Doubles. Unlike Decimal, Double does not hold every
        ''' decimal fraction exactly, so sums of many prices can show tiny remainders until they are
        ''' rounded.
        ''' </summary>
        Dim Danga As Double                                             'Real;
        Dim kDanga As Double                                            'Real;
        Dim sDanga As Double                                            'double;
        Dim Tejang As Double                                            'Real;
        Dim ghChk As String                                             'String;
        Dim smChk As String                                             'String;
        Dim naiChk As String                                            'String;
        Dim xrayChk As String                                           'String;
        Dim maChk As String                                             'String;
        Dim ycodeChk As String                                          'String;
        Dim noinChk As String                                           'String;
        Dim gsChk As String                                             'String;
        Dim extendCode As String                                        'String;
        ''' <summary>
        ''' The Doubles from minWg through maxSoato all reset to 0. A bound that was never filled
        ''' therefore reads as 0, not as missing, and a comparison against it treats 0 as a real
        ''' limit.
        ''' </summary>
        Dim minWg As Double                                             'Real;
        Dim maxWg As Double                                             'Real;
        Dim addWg As Double                                             'Real;
        Dim minIlto As Double                                           'Real;
        Dim addIlto As Double                                           'Real;
        Dim maxSoato As Double                                          'Real;
        Dim weChk As String                                             'String;
        ''' <summary>
        ''' addPct and minusPct are Integers. A fractional figure has to be converted before
        ''' storing; for example CInt(12.5) yields 12 because halves round to even.
        ''' </summary>
        Dim addPct As Integer                                           'Integer;
        Dim minusPct As Integer                                         'Integer;
        Dim Gu As String                                                'String;
        Dim Dur As String                                               'String;
        Dim Age As String                                               'String;
        Dim ageDanwi As String                                          'String;
        Dim Sungbun As String                                           'String;
        Dim spCode As String                                            'String;
        Dim spMyung As String                                           'String;
        Dim notLDRG As String                                           'String;
        Dim Bigup As String                                             'String;
        Dim Bohoon As String                                            'String;
        Dim Jinchal As String                                           'String;
        Dim notJumsu As String                                          'String;
        ''' <summary>
        ''' maxIlto and childIlto1 through childIlto4 are Doubles and all reset to 0 by Initialize.
        ''' </summary>
        Dim maxIlto As Double                                           'Real;
        Dim childIlto1 As Double                                        'Real;
        Dim childIlto2 As Double                                        'Real;
        Dim childIlto3 As Double                                        'Real;
        Dim childIlto4 As Double                                        'Real;
        Dim subChk As String                                            'String;
        Dim Basis As String                                             'String;
        ''' <summary>
        ''' ClaimFlag1 to ClaimFlag5 and Wys6 to Wys30 are plain strings. Initialize clears each of
        ''' them to "". Nothing here assigns any of them a meaning.
        ''' </summary>
        Dim ClaimFlag1 As String                                        'String;
        Dim ClaimFlag2 As String                                        'String;
        Dim ClaimFlag3 As String                                        'String;
        Dim ClaimFlag4 As String                                        'String;
        Dim ClaimFlag5 As String                                        'String;
        Dim Wys6 As String                                              'String;
        Dim Wys7 As String                                              'String;
        Dim Wys8 As String                                              'String;
        Dim Wys9 As String                                              'String;
        Dim Wys10 As String                                             'String;
        Dim Wys11 As String                                             'String;
        Dim Wys12 As String                                             'String;
        Dim Wys13 As String                                             'String;
        Dim Wys14 As String                                             'String;
        Dim Wys15 As String                                             'String;
        Dim Wys16 As String                                             'String;
        Dim Wys17 As String                                             'String;
        Dim Wys18 As String                                             'String;
        Dim Wys19 As String                                             'String;
        Dim Wys20 As String                                             'String;
        Dim Wys21 As String                                             'String;
        Dim Wys22 As String                                             'String;
        Dim Wys23 As String                                             'String;
        Dim Wys24 As String                                             'String;
        Dim Wys25 As String                                             'String;
        Dim Wys26 As String                                             'String;
        Dim Wys27 As String                                             'String;
        Dim Wys28 As String                                             'String;
        Dim Wys29 As String                                             'String;
        Dim Wys30 As String                                             'String;
        Dim Junyong As String                                           'String;
        Dim productCode As String                                       'String;
        Dim Special As String                                           'String;
        Dim notBatch As String                                          'String;
        Dim Multiple As String                                          'String;
        Dim Etc1 As String                                              'String;
        Dim Etc2 As String                                              'String;
        Dim Etc3 As String                                              'String;
        Dim Etc4 As String                                              'String;
        Dim Etc5 As String                                              'String;
        Dim Etc6 As String                                              'String;
        Dim Etc7 As String                                              'String;
        Dim Etc8 As String                                              'String;
        Dim Etc9 As String                                              'String;
        Dim Etc10 As String                                             'String;
        Dim Etc11 As String                                             'String;
        Dim Etc12 As String                                             'String;
        Dim Etc13 As String                                             'String;
        Dim Etc14 As String                                             'String;
        Dim Etc15 As String                                             'String;
        Dim Pojang As String                                            'String;
        ''' <summary>
        ''' Ten flags from satChk through onlyMedicalJumsu are set to "0" by Initialize, not "".
        ''' Tests against "0" match a fresh record, and tests against "" do not.
        ''' </summary>
        Dim satChk As String                                            'String;
        Dim Neuro As String                                             'String;
        Dim notSelect As String                                         'String;
        Dim notPayAdd As String                                         'String;
        ''' <summary>
        ''' npNot has no trailing note, but it belongs to the same "0"-default group as its
        ''' neighbours.
        ''' </summary>
        Dim npNot As String
        Dim hemoNot As String                                           'No Hemo Payment
        ''' <summary>
        ''' Gongsang starts at "0" here and in swRecord, but at "" in rvSubjectListStructure.
        ''' Copying between those records can turn an empty value into a mismatch with "0".
        ''' </summary>
        Dim Gongsang As String                                          'String;
        Dim overNot As String                                           'String;
        Dim notActing As String                                         'String;
        Dim onlyMedicalJumsu As String                                  'String;

        ''' <summary>
        ''' Resets the record in three groups. ReadResult becomes "N". The ten flags from satChk to
        ''' onlyMedicalJumsu become "0". Every other string becomes "" and every number 0. Right
        ''' after this call, ReadResult = "N" is True, so a check on ReadResult treats the record as
        ''' not yet filled.
        ''' </summary>
        Public Sub Initialize()                                         'Initialized....
            ' ReadResult gets "N", not "", so a fresh record always has a definite value in this
            ' field.
            ReadResult = "N"
            Code = ""
            hCode = ""
            mCode = ""
            Yakgu = ""
            Sutakgu = ""
            Yoyangno = ""
            Gasan = ""
            Bunryu = ""
            Danwi = ""
            Dcode = ""
            Haesu = 0
            Ilto = 0
            Chongto = 0
            buCode = ""
            bubCode = ""
            skCode = ""
            Jungji = ""
            Yewe = ""
            gmCode = ""
            Amp = ""
            dayCheck = ""
            dayChk = 0
            haesuChk = 0
            Yongbup = ""
            Jobang = ""
            Chamgo = ""
            Ymd = ""
            yCode = ""
            korMyung = ""
            engMyung = ""
            Danga = 0
            kDanga = 0
            sDanga = 0
            Tejang = 0
            ghChk = ""
            smChk = ""
            naiChk = ""
            xrayChk = ""
            maChk = ""
            ycodeChk = ""
            noinChk = ""
            gsChk = ""
            extendCode = ""
            minWg = 0
            maxWg = 0
            addWg = 0
            minIlto = 0
            addIlto = 0
            maxSoato = 0
            weChk = ""
            addPct = 0
            minusPct = 0
            Gu = ""
            Dur = ""
            Age = ""
            ageDanwi = ""
            Sungbun = ""
            spCode = ""
            spMyung = ""
            notLDRG = ""
            Bigup = ""
            Bohoon = ""
            Jinchal = ""
            notJumsu = ""
            maxIlto = 0
            childIlto1 = 0
            childIlto2 = 0
            childIlto3 = 0
            childIlto4 = 0
            subChk = ""
            Basis = ""
            ClaimFlag1 = ""
            ClaimFlag2 = ""
            ClaimFlag3 = ""
            ClaimFlag4 = ""
            ClaimFlag5 = ""
            Wys6 = ""
            Wys7 = ""
            Wys8 = ""
            Wys9 = ""
            Wys10 = ""
            Wys11 = ""
            Wys12 = ""
            Wys13 = ""
            Wys14 = ""
            Wys15 = ""
            Wys16 = ""
            Wys17 = ""
            Wys18 = ""
            Wys19 = ""
            Wys20 = ""
            Wys21 = ""
            Wys22 = ""
            Wys23 = ""
            Wys24 = ""
            Wys25 = ""
            Wys26 = ""
            Wys27 = ""
            Wys28 = ""
            Wys29 = ""
            Wys30 = ""
            Junyong = ""
            productCode = ""
            Special = ""
            notBatch = ""
            Multiple = ""
            ' Etc1 through Etc15 are cleared together, after the Wys slots and the named string
            ' fields.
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
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
            Pojang = ""
            satChk = "0"                        '0 ... no 1 ... 사회보험 산재,자동차보험 2 ... 사회보험 산재보험 3 ... 자동차보험
            ' Neuro through onlyMedicalJumsu follow satChk with the same "0" start, which keeps
            ' the whole flag group consistent on a fresh record.
            Neuro = "0"
            notSelect = "0"
            notPayAdd = "0"
            npNot = "0"
            hemoNot = "0"
            Gongsang = "0"
            overNot = "0"
            notActing = "0"
            onlyMedicalJumsu = "0"
        End Sub
    End Structure
    'clsCalculateDateSetting.checkRecord
    Public Structure checkRecord
        ''' <summary>
        ''' Almost every field is an Integer counter; the exceptions are a few Booleans and the
        ''' single string dpMedDate. Dim makes each one Public, so any method holding the record can
        ''' add to a count directly.
        ''' </summary>
        Dim outImMedDay As Integer
        Dim outEmMedDay As Integer
        Dim ibImMedDay As Integer
        Dim ibEmMedDay As Integer
        Dim ibEmTotMedDay As Integer
        Dim ibPackMedDay As Integer
        Dim ibTotDay As Integer
        Dim weImMedDay As Integer
        Dim weEmMedDay As Integer
        Dim weEmTotMedDay As Integer
        Dim wePackMedDay As Integer
        Dim weTotDay As Integer
        Dim teMedDay As Integer
        Dim teMedDay2 As Integer
        Dim teImMedDay As Integer
        Dim teEmMedDay As Integer
        Dim tePackMedDay As Integer
        Dim teIbMedDay As Integer
        Dim teOutMedDay As Integer
        ''' <summary>
        ''' teMedExist is a Boolean among Integer counters and is reset to False.
        ''' </summary>
        Dim teMedExist As Boolean
        Dim selfInjDay As Integer
        Dim imInjDay As Integer
        Dim ivInjDay As Integer
        Dim ivsInjDay As Integer
        Dim etcInjDay As Integer
        Dim fd100InjDay As Integer
        Dim fd500InjDay As Integer
        Dim fd1000InjDay As Integer
        Dim injTotDay As Integer
        ''' <summary>
        ''' inMedExist, like teMedExist, is a Boolean flag that Initialize resets to False.
        ''' </summary>
        Dim inMedExist As Boolean
        Dim medKeepDay As Integer
        Dim injKeepDay As Integer
        Dim dpMedDay As Integer
        ''' <summary>
        ''' dpMedDate is the only String in this structure, so it is the one field Initialize resets
        ''' to "" instead of 0 or False.
        ''' </summary>
        Dim dpMedDate As String

        ''' <summary>
        ''' The eleven fields in this block repeat earlier names with a trailing H. They are
        ''' separate storage: incrementing teMedDay does not touch teMedDayH. Both sets have to be
        ''' updated explicitly where both are needed.
        ''' </summary>
        Dim inMedExistH As Boolean
        Dim medKeepDayH As Integer
        Dim teMedDayH As Integer
        Dim teMedDay2H As Integer
        Dim teImMedDayH As Integer
        Dim teIbMedDayH As Integer
        Dim teMedExistH As Boolean
        Dim ibImMedDayH As Integer
        Dim ibTotDayH As Integer
        Dim weImMedDayH As Integer
        Dim weTotDayH As Integer

        ''' <summary>
        ''' choCnt through presHaesu are Integer counters. drugExist and teDrugExist are Booleans.
        ''' </summary>
        Dim choCnt As Integer
        Dim choSimCnt As Integer
        Dim choSimDisCnt As Integer
        Dim jaeCnt As Integer
        Dim jaeSimCnt As Integer
        Dim jaeSimDisCnt As Integer
        Dim presHaesu As Integer
        Dim drugExist As Boolean
        Dim teDrugExist As Boolean

        ''' <summary>
        ''' pulvDay is a Boolean and herbsDay an Integer, despite the similar names. Initialize sets
        ''' them to False and 0.
        ''' </summary>
        Dim pulvDay As Boolean                                                                  '분말여부
        Dim herbsDay As Integer                                                                 '한약일수

        ''' <summary>
        ''' Sets every field declared above back to its start: each Integer to 0, each Boolean to
        ''' False, and dpMedDate to "". A record reused for another pass therefore adds to counters
        ''' from zero.
        ''' </summary>
        Public Sub Initialize()
            outImMedDay = 0
            outEmMedDay = 0
            ibImMedDay = 0
            ibEmMedDay = 0
            ibEmTotMedDay = 0
            ibPackMedDay = 0
            ibTotDay = 0
            weImMedDay = 0
            weEmMedDay = 0
            weEmTotMedDay = 0
            wePackMedDay = 0
            weTotDay = 0
            teMedDay = 0
            teMedDay2 = 0
            teImMedDay = 0
            teEmMedDay = 0
            tePackMedDay = 0
            teIbMedDay = 0
            teOutMedDay = 0
            teMedExist = False
            selfInjDay = 0
            imInjDay = 0
            ivInjDay = 0
            ivsInjDay = 0
            etcInjDay = 0
            fd100InjDay = 0
            fd500InjDay = 0
            fd1000InjDay = 0
            injTotDay = 0
            inMedExist = False
            medKeepDay = 0
            injKeepDay = 0
            dpMedDay = 0
            dpMedDate = ""
            ' The H-suffixed fields are reset in their own block, so a new H field must also be
            ' added here. Otherwise it keeps its value across reuse.
            inMedExistH = False
            medKeepDayH = 0
            teMedDayH = 0
            teMedDay2H = 0
            teImMedDayH = 0
            teIbMedDayH = 0
            teMedExistH = False
            ibImMedDayH = 0
            ibTotDayH = 0
            weImMedDayH = 0
            weTotDayH = 0
            ' The count fields and presHaesu go to 0, and drugExist and teDrugExist to False.
            choCnt = 0
            choSimCnt = 0
            choSimDisCnt = 0
            jaeCnt = 0
            jaeSimCnt = 0
            jaeSimDisCnt = 0
            presHaesu = 0
            drugExist = False
            teDrugExist = False

            ' pulvDay and herbsDay are reset last, after the count group.
            pulvDay = False
            herbsDay = 0
        End Sub
    End Structure
    'clsCalculateStructure.swRecord
    Public Structure swRecord                                       'get subject info..........
        ''' <summary>
        ''' Most of these Dim fields are Public strings. Nai is an Integer, and notAddIlsu,
        ''' roomException, Hanbang, isMT014 and isInspect are Booleans.
        ''' </summary>
        Dim Npyn As String
        Dim Tusukyn As String
        Dim Sahoiyn As String                                       '사회보험 값, 'N' , '1', '2', '4'
        Dim Noonyn As String
        Dim Gajungyn As String
        Dim Sutakyn As String
        Dim Yaksayn As String
        Dim Hyupjinyn As String
        Dim Ghyn As String
        ''' <summary>
        ''' Nai is the only Integer in this first block, and Initialize resets it to 0.
        ''' </summary>
        Dim Nai As Integer
        Dim MachiNo As String
        Dim MachiName As String
        Dim MachiJumin As String
        Dim Cherbang As String
        Dim Outyn As String
        ''' <summary>
        ''' SupportFlag1 to SupportFlag10 and Sw11 to Sw60 are sixty string slots. Initialize clears
        ''' each to "".
        ''' </summary>
        Dim SupportFlag1 As String                                  'sw_code
        Dim SupportFlag2 As String
        Dim SupportFlag3 As String
        Dim SupportFlag4 As String
        Dim SupportFlag5 As String
        Dim SupportFlag6 As String
        Dim SupportFlag7 As String
        Dim SupportFlag8 As String
        Dim SupportFlag9 As String
        Dim SupportFlag10 As String
        Dim Sw11 As String                                          'sw_yeyak
        Dim Sw12 As String
        Dim Sw13 As String
        Dim Sw14 As String
        Dim Sw15 As String
        Dim Sw16 As String
        Dim Sw17 As String
        Dim Sw18 As String
        Dim Sw19 As String
        Dim Sw20 As String
        Dim Sw21 As String                                          '101~120....
        Dim Sw22 As String
        Dim Sw23 As String
        Dim Sw24 As String
        Dim Sw25 As String
        Dim Sw26 As String
        Dim Sw27 As String
        Dim Sw28 As String
        Dim Sw29 As String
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
        Dim Sw41 As String                                          '1달라
        Dim Sw42 As String                                          'sw_chr_count
        Dim Sw43 As String                                          'sw_naefa
        Dim Sw44 As String                                          'sw_noin
        Dim Sw45 As String                                          'widal
        Dim Sw46 As String                                          'sw_useyn
        Dim Sw47 As String                                          'hams_payyn
        Dim Sw48 As String
        Dim Sw49 As String
        Dim Sw50 As String
        Dim Sw51 As String
        Dim Sw52 As String
        Dim Sw53 As String
        Dim Sw54 As String
        Dim Sw55 As String
        Dim Sw56 As String
        Dim Sw57 As String
        Dim Sw58 As String
        Dim Sw59 As String
        Dim Sw60 As String                                          'sw_sungin_free...............
        Dim Gongsang As String                                      'gongsang
        ''' <summary>
        ''' susulChk starts at "N" after Initialize, not "".
        ''' </summary>
        Dim susulChk As String                                      'sw_susul0_yn, 응급수술일때 0일째 세군데로 나누어지기때문
        Dim openTime As String                                      'sw_open_time, 00:00:00
        Dim wdrgImjongDate As String
        Dim opTestWork As String
        Dim vCode As String
        Dim vsCode As String
        Dim chronicTestWork As String
        Dim voucherTestWork As String
        Dim testWorkStatus As String
        Dim bsGubun As String
        ''' <summary>
        ''' notAddIlsu is a Boolean and resets to False.
        ''' </summary>
        Dim notAddIlsu As Boolean
        Dim sisulOutCheck As String
        Dim smartTestWork As String
        Dim mediRePrescribe As String
        Dim ug100 As String
        ''' <summary>
        ''' roomException and Hanbang are Booleans, both reset to False.
        ''' </summary>
        Dim roomException As Boolean
        Dim Hanbang As Boolean
        Dim bsYewe As String                                        'bs_yewe
        Dim highRiskPregnant As String
        Dim requestTestWork As String                                   '요양급여비용 청구 기능 개선 Hspcalc.....'10월1일 부터 시행
        Dim choronaSupport As String                                    '코로나19 긴급재난지원금 대상자 초진료 50%추가 가산....
        Dim hideTuberPatient As String                                  '숨은 결핵환자 21.10.15. 1달라.....2022년 08월 01일 중단....
        ''' <summary>
        ''' isMT014 and isInspect are Booleans reset to False. The neighbouring fields are strings
        ''' reset to "".
        ''' </summary>
        Dim isMT014 As Boolean                                          '2022년 08월 01일
        Dim isInspect As Boolean                                        '2022년 08월 01일
        '2022년 08월 01일..........
        Dim coronaHomeTherapy As String
        Dim coronaHomeTheapyIndex As String
        Dim coronaTherapyCenter As String
        Dim fastAntigenTest As String                                   '2022년11월01일 중단....
        Dim coronaConfrontationTherapy As String                        '2022년08월 01일
        Dim coronaSisulVisit As String                                  '2022년08월 01일
        Dim otherTherapy As String                                      '2022년08월 01일
        ''' <summary>
        ''' otherStatus is an Integer that Initialize sets to 0. otherIndex holds one string, while
        ''' otherIndexes below holds an array of them.
        ''' </summary>
        Dim otherStatus As Integer                                      '2022년08월 01일
        Dim otherIndex As String                                        '2022년08월 01일
        ''' <summary>
        ''' otherIndexes is an array inside a value type. Copies of a swRecord share it until one
        ''' copy gets a new array. Initialize leaves it with one slot, index 0, holding Nothing.
        ''' </summary>
        Dim otherIndexes() As String                                    '2022년08월 01일
        Dim coronaTherapy As String                                     '2022년08월 01일......진료시 코로나 관련 비대면진료명
        Dim coronaSisulTherapy As String                                '2022년08월 01일......진료시 코로나 관련 비대면 시술명
        Dim coronaOneStopTherapy As String                              '2023년06월21일
        Dim coronaPsySisulVisit As String
        Dim coronaJangSisulVisit As String
        Dim coronaFoodAdd As String
        Dim coronaOhterIndex As String
        Dim herbsTestWork As String                                     '한방첩약...
        Dim herbsDisease As String                                      '한방첩약 복용 중증 질환자......2023.05.02
        ''' <summary>
        ''' Identifiers in Hangul are valid Visual Basic names. These fields are ordinary Public
        ''' strings, and Initialize resets them to "".
        ''' </summary>
        Dim 장애인주치의 As String                                      '장애인주치의 추가.....
        '2023년 12월 05일
        Dim 장애인주치의검진바우처 As String                            '장애인주치의 추가.......'SupportFlag2+변환사용....
        Dim voucherVcode As String                                      '바우처일때 추가가산코드면 적용.....'SupportFlag2+변환사용....
        Dim 일차의료방문진료시범사업 As String                          '일차의료방문진료 추가 진료방법의 검사루틴
        Dim 일차의료방문진료특정대상자 As String                       '일차의료방문진료 추가 진료방법의 검사루틴
        Dim bsType As String                                            '년도별....
        Dim resClinic As String                                         '종합병원 인정 외래전문센터.....
        Dim reInIndex As String
        Dim 코로나19진단검사여부 As String
        Dim 코로나19진단검사여부제외 As String
        Dim outConsult As String
        Dim 외래산정특례협진여부 As String
        Dim 비대면진료시범사업 As String
        '2024년 01월 05일
        Dim 자립준비대상자 As String
        Dim 보훈감면환자 As String
        Dim 일차의료만성질환 As String
        Dim 일차의료만성질환시범사업 As String                          '일차의료만성질환 추가 진료방법의 검사루틴
        Dim 본인부담차등대상 As String                                  '2024년 06월 03일

        '''2024년 보건복지부 사업
        Public 상종구조전환진료의뢰 As String
        Public 상종구조전환회송관리 As String

        ''' <summary>
        ''' Resets every field of the record. Most strings become "" and the Booleans False. Nai and
        ''' otherStatus become 0, and otherIndexes a one-slot array. A few strings start with a
        ''' fixed value instead of "": susulChk gets "N", and Gongsang, bsYewe, resClinic and
        ''' reInIndex get "0".
        ''' </summary>
        Public Sub Initialize()
            Npyn = ""
            Tusukyn = ""
            Sahoiyn = ""
            Noonyn = ""
            Gajungyn = ""
            Sutakyn = ""
            Yaksayn = ""
            Hyupjinyn = ""
            Ghyn = ""
            Nai = 0
            MachiNo = ""
            MachiName = ""
            MachiJumin = ""
            Cherbang = ""
            Outyn = ""
            SupportFlag1 = ""
            SupportFlag2 = ""
            SupportFlag3 = ""
            SupportFlag4 = ""
            SupportFlag5 = ""
            SupportFlag6 = ""
            SupportFlag7 = ""
            SupportFlag8 = ""
            SupportFlag9 = ""
            SupportFlag10 = ""
            Sw11 = ""
            Sw12 = ""
            Sw13 = ""
            Sw14 = ""
            Sw15 = ""
            Sw16 = ""
            Sw17 = ""
            Sw18 = ""
            Sw19 = ""
            Sw20 = ""
            Sw21 = ""
            Sw22 = ""
            Sw23 = ""
            Sw24 = ""
            Sw25 = ""
            Sw26 = ""
            Sw27 = ""
            Sw28 = ""
            Sw29 = ""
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
            Sw41 = ""
            Sw42 = ""
            Sw43 = ""
            Sw44 = ""
            Sw45 = ""
            Sw46 = ""
            Sw47 = ""
            Sw48 = ""
            Sw49 = ""
            Sw50 = ""
            Sw51 = ""
            Sw52 = ""
            Sw53 = ""
            Sw54 = ""
            Sw55 = ""
            Sw56 = ""
            Sw57 = ""
            Sw58 = ""
            Sw59 = ""
            Sw60 = ""
            ' susulChk is set to "N" here, before the remaining fields, and this value is not
            ' changed later in Initialize.
            susulChk = "N"
            openTime = ""
            wdrgImjongDate = ""
            opTestWork = ""
            ' Gongsang starts at "0", the same as wysRecord.Gongsang.
            Gongsang = "0"
            vCode = ""
            vsCode = ""
            chronicTestWork = ""
            voucherTestWork = ""
            testWorkStatus = ""
            bsGubun = ""
            notAddIlsu = False
            sisulOutCheck = ""
            smartTestWork = ""
            mediRePrescribe = ""
            ug100 = ""
            roomException = False
            Hanbang = False
            ' bsYewe gets "0" rather than "".
            bsYewe = "0"
            highRiskPregnant = ""
            requestTestWork = ""
            choronaSupport = ""
            hideTuberPatient = ""
            isMT014 = False
            isInspect = False
            coronaHomeTherapy = ""
            coronaHomeTheapyIndex = ""
            coronaTherapyCenter = ""
            fastAntigenTest = ""
            coronaConfrontationTherapy = ""
            coronaSisulVisit = ""
            otherTherapy = ""
            otherStatus = 0
            otherIndex = ""
            ' Setting otherIndexes to Nothing first makes the ReDim produce a new one-element
            ' array. Any earlier entries are dropped, and slot 0 holds Nothing, not "".
            otherIndexes = Nothing
            ReDim Preserve otherIndexes(0)
            coronaTherapy = ""
            coronaSisulTherapy = ""
            coronaOneStopTherapy = ""
            coronaPsySisulVisit = ""
            coronaJangSisulVisit = ""
            coronaFoodAdd = ""
            coronaOhterIndex = ""
            herbsTestWork = ""
            herbsDisease = ""
            장애인주치의 = ""
            장애인주치의검진바우처 = ""
            voucherVcode = ""
            일차의료방문진료시범사업 = ""
            일차의료방문진료특정대상자 = ""
            bsType = ""
            ' resClinic and reInIndex both start at "0", so a fresh record has a definite value in
            ' each.
            resClinic = "0"
            reInIndex = "0"
            코로나19진단검사여부 = ""
            코로나19진단검사여부제외 = ""
            outConsult = ""
            외래산정특례협진여부 = ""
            비대면진료시범사업 = ""
            자립준비대상자 = ""
            보훈감면환자 = ""
            일차의료만성질환 = ""
            일차의료만성질환시범사업 = ""
            본인부담차등대상 = ""
            상종구조전환진료의뢰 = ""
            상종구조전환회송관리 = ""
        End Sub
    End Structure
    '*일강.....
    Public Structure hKumakRecord
        ''' <summary>
        ''' Kumak1 to Kumak10 are Doubles and Haesu is an Integer. Initialize sets all eleven to 0.
        ''' </summary>
        Dim Kumak1 As Double                                                                    'hKumak.kumak1,
        Dim Kumak2 As Double                                                                    'hKumak.kumak2,
        Dim Kumak3 As Double                                                                    'hKumak.kumak3,
        Dim Kumak4 As Double                                                                    'hKumak.kumak4,
        Dim Kumak5 As Double                                                                    'hKumak.kumak5,
        Dim Kumak6 As Double                                                                    'hKumak.kumak6,
        Dim Kumak7 As Double                                                                    'hKumak.kumak7,
        Dim Kumak8 As Double                                                                    'hKumak.kumak8,
        Dim Kumak9 As Double                                                                    'hKumak.kumak9,
        Dim Kumak10 As Double                                                                   'hKumak.kumak10

        Dim Haesu As Integer

        ''' <summary>
        ''' Zeros each amount slot and Haesu, so totals kept in them start from nothing after a
        ''' reset.
        ''' </summary>
        Public Sub Initialize()
            Kumak1 = 0
            Kumak2 = 0
            Kumak3 = 0
            Kumak4 = 0
            Kumak5 = 0
            Kumak6 = 0
            Kumak7 = 0
            Kumak8 = 0
            Kumak9 = 0
            Kumak10 = 0
            Haesu = 0
        End Sub
    End Structure
    '*Get standard Cost in Saup5 + Ysy
    Public Structure kibonRecord
        ''' <summary>
        ''' Saup and the four Double prices are scalars. The two Double arrays are shared between
        ''' copies of the structure, like any array field.
        ''' </summary>
        Dim Saup As String
        Dim jumDanga As Double
        Dim yjumDanga As Double
        Dim bjumDanga As Double
        Dim zjumDanga As Double
        ''' <summary>
        ''' After Initialize each array has upper bound 300, that is 301 slots indexed 0 to 300.
        ''' Reading index 301 throws IndexOutOfRangeException.
        ''' </summary>
        Dim KiToYsAmounts() As Double
        Dim YsToKiAmounts() As Double

        ''' <summary>
        ''' Clears Saup and the four prices. It then rebuilds both arrays from Nothing, so every one
        ''' of their 301 slots holds 0.0 rather than a value from a previous use.
        ''' </summary>
        Public Sub Initialize()
            Saup = ""
            jumDanga = 0
            yjumDanga = 0
            bjumDanga = 0
            zjumDanga = 0
            KiToYsAmounts = Nothing
            ' Because the array was set to Nothing just before, ReDim Preserve here only
            ' allocates. KiToYsAmounts(0) through KiToYsAmounts(300) all read 0 afterwards.
            ReDim Preserve KiToYsAmounts(300)
            YsToKiAmounts = Nothing
            ReDim Preserve YsToKiAmounts(300)
        End Sub
    End Structure
    '전공의...간머리....간호사
    Partial Public Structure hospitalInfoDateRecord             'clsCalculateStructure
        ''' <summary>
        ''' No Initialize is declared in this structure. A fresh value holds Nothing in each String
        ''' field, 0 in each Integer count, and False in is요양정신병원 until the fields are assigned.
        ''' Most field groups pair a Date string with Grade or Check strings.
        ''' </summary>
        Dim dietitianDate As String                             'yeDietitianDate : 영양사
        ''' <summary>
        ''' dietitianCount, dietitianEtcCount, cookerCount and cookerEtcCount are the Integer fields
        ''' in this group. They start at 0 in a new value.
        ''' </summary>
        Dim dietitianCount As Integer                           'yeDietitianCount1 : 인원수
        Dim dietitianGrade As String                            'yeDietitianGrade : 영양사 급수
        Dim dietitianCheck As String                            'yeDietitianCheck : 영양사 확인
        Dim dietitianEtcCount As Integer                        'yeDietitianCount2 : 영양사 인원수 추가사항
        Dim cookerDate As String                                'yeDietitianCookerDate : 조리사
        Dim cookerCount As Integer                              'yeDietitianCookerCount1 : 인원수
        Dim cookerGrade As String                               'yeDietitianCookerGrade : 조리사 급수
        Dim cookerEtcCount As Integer                           'yeDietitianCookerCount2 : 조리사 인원수 추가사항
        Dim selectDate As String                                'yeSelectDate : 고발시행일....
        Dim selectCheck As String                               'yeSelectCheck : 고발입원료, 2021년 09월 25일, 환자선택방, 병정.....
        Dim directDate As String                                'yeDirectDate : 전문간호사 전담 관리, 전담 간호사 실시 여부....
        Dim directCheck As String                               'yeDirectCheck : 전문간호사
        Dim nurseDate As String                                 'yeNurseDate : 간호사...
        Dim nurseGrade As String                                'yeNurseGrade : 간호사 급수
        Dim nurseCheck1 As String                               'yeNurseCheck1 : 간호사
        Dim nurseCheck2 As String                               'yeNurseCheck2 : 간호사
        Dim nurseNightOnly As String                            '의료대환자수>=8명...
        Dim nurseNight As String                                'yeNurseNight : 간호사 야간 전담 간호사 실시 여부
        Dim nurseGrades As String                               'yeNurseGrades : 상급 종합 간호사 급수
        Dim nurseLockWardEx As String                           'yeNurseLockWardEx : 격리 간호료 제외....
        Dim readingDate As String                               'yeReadingDate : 영상의학....MrType....
        Dim readingCheck As String                              'yeReadingCheck : 영상의학
        Dim readingMRIType As String                            'yeReadingMRI : 영상의학
        Dim readingMRITest As String                            'yeReadingMRITest : 영상의학
        Dim doctorDate As String                                'yeDoctorDate : 외과 인력 급수
        Dim doctorGrade As String                               'yeDoctorGrade : 외과 인력 급수
        Dim doctorCheck As String                               'yeDoctorCheck : 외과 방별......진단서
        Dim icuDate As String                                   'yeIcuDate : 중환자진료
        Dim icuGrade As String                                  'yeIcuGrade : 중환자진료
        Dim icuCheck As String                                  'yeIcuCheck : 중환자진료
        Dim icuGrades As String                                 'yeIcuGrades : 중환자진료 1인
        Dim icuDoctors As String                                'yeIcuDoctors : 중환자진료 1인
        Dim npDate As String                                    'yeNPDate : 신체        :   급수는 상급종합병원
        Dim npGrade As String                                   'yeNPGrade : 진찰
        Dim regionDate As String                                'yeRegionDate : 지역사회 완화 입원 치료료
        Dim regionCheck1 As String                              'yeRegionCheck1 : 지역
        Dim regionCheck2 As String                              'yeRegionCheck2 : 지역
        Dim pharmacistDate As String                            'yePharmacistDate : 약사
        Dim pharmacistCheck1 As String                          '1-1~1-2....yepharmacistCheck1
        Dim pharmacistCheck2 As String                          '2-1~2-3....yepharmacistCheck2
        Dim pharmacistCheck3 As String                          '3-1....약학정보원 가입 병원....yepharmacistCheck3....약제
        Dim pharmacistCheck4 As String                          '약제 및 품질관리실 운영....사용....
        Dim wdrgDate As String                                  'yeWdrgDate              :   비특정질환의
        Dim wdrgGrade As String                                 'ye
        Dim wdrgCheck1 As String                                'ye
        Dim wdrgCheck2 As String                                'ye
        Dim qualityDate As String                               'qualityDate              :   비특정질환의
        Dim qualityCheck1 As String                             'first line defence
        Dim qualityCheck2 As String                             '2nd line defence
        Dim qualityCheck3 As String                             '3rd....2023년 추가
        Dim hinfoDate As String                                 'Hinfo Date               :   습득일자....
        Dim hinfoCheck As String                                'ye
        Dim hinfoSpecialGrade As String                         'hinfoSpecialGrade
        Dim hinfoSpecialCategory As String                      'hinfoSpecialCategory
        Dim hinfoInfect As String                               'hinfoInfect
        Dim hinfoSecu As String                                 'hinfoSecu
        Dim hinfoTwinBed As String                              'hinfoTwinBed
        Dim hinfoResClinic As String                            '외래전문센터....
        ''' <summary>
        ''' hinfoInfectGrade is an Integer, while the fields around it are strings. It starts at 0
        ''' in a new value, which is outside the range given in its note.
        ''' </summary>
        Dim hinfoInfectGrade As Integer                         '감염관리료(1~3)
        Dim hinfoInfectGasan As String                          '감염관리료....
        Dim hinfoLDRGQuality As String                          '급성기질병군(L)의료의 질평가 지표 점수 미 충족(불이행요양기관).
        Dim hinfoLockWardManage As String                       '격리 간호료 제외....
        Dim icuBabyDate As String                               'yeIcuBabyDate
        Dim icuBabyGrade As String
        Dim icuBabyCheck As String
        Dim icuBabyGrades As String
        Dim icuBabyDoctors As String
        Dim icuChildDate As String                              'yeIcuChildDate
        Dim icuChildGrade As String
        Dim icuChildCheck As String
        Dim icuChildGrades As String
        Dim icuChildDoctors As String
        Dim hiIINightTreat As String                            '○ 신규치료 의료재료 -  2020년 7월 1일자 신규 I-I 나목 92.야간입원환자관리료, '지정미달 무고발병원 2년 연장으로 중단.....2021년 10월 01일
        Dim hiIIWeekDays As String                              '○ 신규치료 의료재료 -  2020년 7월 1일자 신규 I-II 나목 3.주말입원환자관리료, '지정미달 무고발병원 2년 연장으로 중단.....2021년 10월 01일
        ''' <summary>
        ''' is요양정신병원 below is the one Boolean in this structure and starts False in a new value.
        ''' </summary>
        Dim hiII개문시간 As String                              '개문시간 IDTP....
        '요양정신병원 추가....
        Dim is요양정신병원 As Boolean
    End Structure
End Class
