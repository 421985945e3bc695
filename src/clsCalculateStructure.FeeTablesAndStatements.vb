' Declares the value-type records that carry fee-table rows, statement lines, category subtotals,
' disease rows and print data between the calculation methods of clsCalculateStructure. Most
' records expose an Initialize method that puts their fields into a known state: empty string,
' zero, False or Nothing, or "0" for the flag-like strings of sugaStructure and the hanCheck field
' of detailPrintRecord. mdRecord differs: it has no Initialize and allocates its arrays in a
' constructor. The composite records simsaCheckRecord, detailItemListRecord and detailPrintRecord
' reset their nested records by calling each one's Initialize and size their arrays with ReDim, so
' one Initialize call at the top level prepares a reused variable. Because these are structures,
' assignment copies the fields, but the arrays and the image reference inside them stay shared
' between the copies.
Partial Public Class clsCalculateStructure
    ''' <summary>
    ''' Unlike the other records here, mdRecord has no Initialize, and its five arrays are allocated
    ''' only by New(clear), whose argument is never read. A variable made with plain Dim, or with
    ''' New mdRecord() and no argument, leaves Chk, User, Time, Sign and Cert as Nothing, so reading
    ''' r.Chk(0) throws NullReferenceException. The constructor does not touch the scalar fields, so
    ''' the strings stay Nothing and the integers stay 0.
    ''' </summary>
    Structure mdRecord
        ''' <summary>
        ''' Auto, Dup, Haesu and jyAuto are the only Integer fields; apart from the five arrays,
        ''' every other field is a String.
        ''' </summary>
        Dim Auto As Integer
        Dim Saup As String
        Dim Chart As String
        Dim IbYmd As String
        Dim Ymd As String
        Dim Dup As Integer
        Dim Teymd As String
        Dim Yuhyung As String
        Dim bsCode As String
        Dim Jinchal As String
        Dim Suname As String
        Dim Jumin As String
        Dim Nurse As String
        Dim Weymd As String
        Dim ilto As String
        Dim Haesu As Integer
        Dim hCode As String
        Dim mCode As String
        Dim Yongbup As String
        Dim Chamgo As String
        Dim ysCode As String
        ''' <summary>
        ''' Chk, User, Time, Sign and Cert are all sized to the same bound in New, so any index that
        ''' is valid for one of them is valid for all five. If one bound changes, change the others
        ''' too, or that guarantee is lost.
        ''' </summary>
        Dim Chk() As String
        Dim User() As String
        Dim Time() As String
        Dim Username As String
        Dim jyAuto As Integer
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
        Dim DC As String
        Dim Sign() As String
        Dim Cert() As String
        Dim YongbupName As String
        ''' <summary>
        ''' ReDim with bound 6 gives each array seven elements, indices 0 to 6, and every element
        ''' starts as Nothing, not "". Copying an mdRecord afterwards copies only the array
        ''' references, so both copies read and write the same seven-slot arrays.
        ''' </summary>
        Public Sub New(clear As Boolean)
            ReDim Chk(6)
            ReDim User(6)
            ReDim Time(6)
            ReDim Sign(6)
            ReDim Cert(6)
        End Sub
    End Structure

    ''' <summary>
    ''' Holds numeric values and string switches for one drgCode entry. Every numeric field is a
    ''' Double except Ibsu, which is an Integer. Before Initialize runs, a fresh variable has
    ''' Nothing in each string and 0 in each number.
    ''' </summary>
    Structure drgBaseRecord
        Dim drgCode As String
        Dim Ymd As String
        Dim drgName As String
        Dim Avg As Double
        Dim Down As Double
        Dim Up As Double
        Dim jumDanga As Double
        Dim ljumDanga As Double
        Dim yjumDanga As Double
        ''' <summary>
        ''' Jumsu and the b_, a_ and n_ groups each have four numbered members plus one unnumbered
        ''' member declared further down (Jumsu, b_Jumsu, a_Jumsu, n_Jumsu). Initialize zeros all
        ''' twenty of them.
        ''' </summary>
        Dim Jumsu1 As Double
        Dim Jumsu2 As Double
        Dim Jumsu3 As Double
        Dim Jumsu4 As Double
        Dim b_Jumsu1 As Double
        Dim b_Jumsu2 As Double
        Dim b_Jumsu3 As Double
        Dim b_Jumsu4 As Double
        Dim a_Jumsu1 As Double
        Dim a_Jumsu2 As Double
        Dim a_Jumsu3 As Double
        Dim a_Jumsu4 As Double
        Dim n_Jumsu1 As Double
        Dim n_Jumsu2 As Double
        Dim n_Jumsu3 As Double
        Dim n_Jumsu4 As Double
        Dim exKumak1 As Double
        Dim exKumak2 As Double
        Dim ii_Per As Double
        Dim i_Per As Double
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Jumsu As Double
        Dim b_Jumsu As Double
        Dim a_Jumsu As Double
        Dim n_Jumsu As Double
        Dim Ibsu As Integer
        Dim Sw6 As String
        Dim specialCode As String
        Dim Gongsang As String
        Dim Sw3 As String
        Dim drgGonghyu As String
        Dim drgNight As String
        Dim drgGasan1 As String
        Dim drgGasan2 As String
        Dim drgGasan3 As String
        Dim Sw37 As String
        Dim Sw38 As String
        Dim Sw42 As String
        Dim addJumsu As Double

        ''' <summary>
        ''' exeptionIndex and the three ex...Kumak amounts are separate from exKumak1 and exKumak2
        ''' above, and Initialize resets both sets independently.
        ''' </summary>
        Dim exeptionIndex As String
        Dim exChongKumak As Double
        Dim exBonKumak As Double
        Dim exChungKumak As Double

        ''' <summary>
        ''' Assigns every field declared in the structure, so a variable reused across lookups
        ''' carries nothing over from the last one. Strings become "" rather than Nothing, which
        ''' lets callers compare or concatenate them without a null check. A field added to the
        ''' structure must also be added here, or it keeps its previous value when the variable is
        ''' reused.
        ''' </summary>
        Public Sub Initialize()

            drgCode = ""
            Ymd = ""
            drgName = ""
            Avg = 0
            Down = 0
            Up = 0
            jumDanga = 0
            ljumDanga = 0
            yjumDanga = 0
            Jumsu1 = 0
            Jumsu2 = 0
            Jumsu3 = 0
            Jumsu4 = 0
            b_Jumsu1 = 0
            b_Jumsu2 = 0
            b_Jumsu3 = 0
            b_Jumsu4 = 0
            a_Jumsu1 = 0
            a_Jumsu2 = 0
            a_Jumsu3 = 0
            a_Jumsu4 = 0
            n_Jumsu1 = 0
            n_Jumsu2 = 0
            n_Jumsu3 = 0
            n_Jumsu4 = 0
            exKumak1 = 0
            exKumak2 = 0
            ii_Per = 0
            i_Per = 0
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Jumsu = 0
            b_Jumsu = 0
            a_Jumsu = 0
            n_Jumsu = 0
            Ibsu = 0
            Sw6 = ""
            specialCode = ""
            Gongsang = ""
            Sw3 = ""
            drgGonghyu = ""
            drgNight = ""
            drgGasan1 = ""
            drgGasan2 = ""
            drgGasan3 = ""
            Sw37 = ""
            Sw38 = ""
            Sw42 = ""
            addJumsu = 0

            exeptionIndex = ""
            exChongKumak = 0
            exBonKumak = 0
            exChungKumak = 0
        End Sub
    End Structure

    Partial Structure infectListRecord

        ''' <summary>
        ''' Sets Auto to zero and every other listed member to an empty string, so comparisons after
        ''' a reset see "" instead of Nothing. Any member added to this record needs its own line
        ''' here to be cleared on reuse.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Ymd = ""
            Index = ""
            infectGubun = ""
            infectCode = ""
            infectName = ""
            Check1 = ""
            Check2 = ""
            Check3 = ""
            Status = ""
            Suname = ""
            Sex = ""
            birthDay = ""
            Jumin = ""
            Piboname = ""
            Tel = ""
            hpTel = ""
            Post = ""
            Juso = ""
            Bunji = ""
            Wekuk = ""
            docName = ""
            docMeonheo = ""
            Yoyangkiho = ""
            Dc = ""
            inUser = ""
            inDate = ""
            OGCR = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
        End Sub

    End Structure

    ''' <summary>
    ''' Combines scalar values (Symd, Hanbang, Age, toyakIlsu), single nested records, five growable
    ''' arrays and a two-dimensional hKumakRecord matrix. Until Initialize runs, gcR, gsR, gnR, geR,
    ''' gyR and KumakMatrix are Nothing, so indexing any of them throws.
    ''' </summary>
    Structure simsaCheckRecord
        Dim Symd As String
        Dim Hanbang As Boolean
        Dim Age As Integer
        Dim toyakIlsu As Integer
        Dim WorkRecord As wjtRecord
        Dim ItemRecord As ittRecord
        Dim SurgeryRecord As swRecord
        Dim totR As totalRecord
        Dim kbysR As kibonRecord
        Dim giR As giRecord
        Dim gtR As gtRecord
        ''' <summary>
        ''' After Initialize, each of these five arrays holds exactly one element at index 0; none
        ''' of them is empty. Code that appends must grow them with ReDim Preserve and decide
        ''' whether slot 0 is a real entry.
        ''' </summary>
        Dim gcR() As gcRecord
        Dim gsR() As gsRecord
        Dim gnR() As gnRecord
        Dim geR() As geRecord
        Dim gyR() As gyRecord
        ''' <summary>
        ''' Initialize's ReDim KumakMatrix(20, 10) makes 21 rows by 11 columns, 231 hKumakRecord
        ''' elements in all, with indices (0..20, 0..10).
        ''' </summary>
        Dim KumakMatrix(,) As hKumakRecord

        ''' <summary>
        ''' Calls each nested record's own Initialize first, then sizes the arrays. None of these
        ''' ReDim statements uses Preserve, so every earlier element is discarded and the new
        ''' elements take default values. Calling Initialize on a copy, for example a structure
        ''' returned by a collection indexer or a property, resets only that temporary copy.
        ''' </summary>
        Public Sub Initialize()
            Symd = ""
            Hanbang = False
            Age = 0
            toyakIlsu = 0
            WorkRecord.Initialize()
            ItemRecord.Initialize()
            SurgeryRecord.Initialize()
            kbysR.Initialize()
            totR.Initialize()
            giR.Initialize()
            gtR.Initialize()
            ReDim gcR(0)
            ReDim gsR(0)
            ReDim gnR(0)
            ReDim geR(0)
            ReDim gyR(0)
            ReDim KumakMatrix(20, 10)
        End Sub
    End Structure

    ''' <summary>
    ''' Represents one statement line as identity strings, dates held as strings, and Double
    ''' amounts; Ilsu is the only Integer. Auto is a Double here but an Integer in mdRecord, so
    ''' moving a value between them needs a conversion that Option Strict On will not do implicitly.
    ''' Age is a String here, unlike the Integer Age in simsaCheckRecord.
    ''' </summary>
    Structure detailListRecord
        Dim Auto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ymd As String
        Dim Ibymd As String
        Dim Fymd As String
        Dim Lymd As String
        Dim dataIndex As String
        Dim Suname As String
        Dim Sex As String
        Dim Age As String
        Dim bsCode As String
        Dim Gonghyu As String
        Dim Kwamok As String
        Dim drgCode As String
        Dim Jongbl As String
        Dim saupKiho As String
        Dim saupMyung As String
        Dim Gongsang As String
        Dim Ilsu As Integer
        ''' <summary>
        ''' The amount fields from chongKumak to pbchungKumak, plus notPayKumak and the three corona
        ''' amounts, are all Double and start at 0 after Initialize, so adding into them begins from
        ''' zero.
        ''' </summary>
        Dim chongKumak As Double
        Dim chungKumak As Double
        Dim bonKumak As Double
        Dim bigupKumak As Double
        Dim jangKumak As Double
        Dim jiwonKumak As Double
        Dim pregKumak As Double
        Dim pregBigup As Double
        Dim daebulKumak As Double
        Dim sangKumak As Double
        Dim all100 As Double
        Dim Chong As Double
        Dim bChung As Double
        Dim aChong As Double
        Dim bChong As Double
        Dim drugMargin As Double
        Dim sChong As Double
        Dim bbonKumak As Double
        Dim bobonKumak As Double
        Dim sbonKumak As Double
        Dim pchongKumak As Double
        Dim pbonKumak As Double
        Dim pchungKumak As Double
        Dim pbchungKumak As Double
        Dim Duty As String
        Dim vCode As String
        Dim guadianName As String
        Dim guadianRelation As String
        Dim Chamgo As String
        Dim Pymd As String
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
        Dim notPayKumak As Double
        Dim Meonheo As String

        ''' <summary>
        ''' These three amounts are reset at the end of Initialize in the same way as the earlier
        ''' amount fields.
        ''' </summary>
        Dim coronaBigupKumak As Double
        Dim coronaBigupJiwonKumak As Double
        Dim pCoronaJiwonKumak As Double

        ''' <summary>
        ''' Clears every field: strings to "" and numbers to 0. If the record is reused for a new
        ''' line without this call, the previous line's amounts and identity strings are still
        ''' present.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Ymd = ""
            Ibymd = ""
            Fymd = ""
            Lymd = ""
            dataIndex = ""
            Suname = ""
            Sex = ""
            Age = ""
            bsCode = ""
            Gonghyu = ""
            Kwamok = ""
            drgCode = ""
            Jongbl = ""
            saupKiho = ""
            saupMyung = ""
            Gongsang = ""
            Ilsu = 0
            chongKumak = 0
            chungKumak = 0
            bonKumak = 0
            bigupKumak = 0
            jangKumak = 0
            jiwonKumak = 0
            pregKumak = 0
            pregBigup = 0
            daebulKumak = 0
            sangKumak = 0
            all100 = 0
            Chong = 0
            bChung = 0
            aChong = 0
            bChong = 0
            drugMargin = 0
            sChong = 0
            bbonKumak = 0
            bobonKumak = 0
            sbonKumak = 0
            pchongKumak = 0
            pbonKumak = 0
            pchungKumak = 0
            pbchungKumak = 0
            Duty = ""
            vCode = ""
            guadianName = ""
            guadianRelation = ""
            Chamgo = ""
            Pymd = ""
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
            notPayKumak = 0
            Meonheo = ""

            coronaBigupKumak = 0
            coronaBigupJiwonKumak = 0
            pCoronaJiwonKumak = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one coded row. dlAuto is a Double, the same type as detailListRecord.Auto. Hanbang is
    ''' a String here but a Boolean in simsaCheckRecord. isTrust is this record's only Boolean and
    ''' is reset to False.
    ''' </summary>
    Structure detailCodeListRecord
        Dim dlAuto As Double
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
        ''' <summary>
        ''' Ilto, hToyak and the Danga and Kumak amounts are Double and can hold fractions, while
        ''' Seq, Haesu and Chongto are Integer and drop any fractional part when assigned.
        ''' </summary>
        Dim Ilto As Double
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim hToyak As Double
        Dim Danga As Double
        Dim Kumak As Double
        Dim mDanga As Double
        Dim cDanga As Double
        Dim drugMargin As Double
        Dim addCode As String
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim allKumak As Double
        Dim selectKumak As Double
        Dim bigupKumak As Double
        Dim Fymd As String
        Dim Lymd As String
        Dim dpGubun As String
        Dim dpCode As String
        Dim dpYoyangkiho As String
        Dim ohCode As String
        Dim omCode As String
        Dim Saup As String
        Dim Hanbang As String
        Dim isTrust As Boolean
        Dim Ymd As String
        Dim Key As String

        ''' <summary>
        ''' Resets each string to "", each number to 0 and isTrust to False, so every field has a
        ''' defined value before the row is filled.
        ''' </summary>
        Public Sub Initialize()
            dlAuto = 0
            Seq = 0
            ysCode = ""
            yCode = ""
            ysMyung = ""
            Yakgu = ""
            hCode = ""
            mCode = ""
            Gasan = ""
            ysGu = ""
            Gu = ""
            Wecode = ""
            Ilto = 0
            Haesu = 0
            Chongto = 0
            hToyak = 0
            Danga = 0
            Kumak = 0
            mDanga = 0
            cDanga = 0
            drugMargin = 0
            addCode = ""
            bonKumak = 0
            chungKumak = 0
            allKumak = 0
            selectKumak = 0
            bigupKumak = 0
            Fymd = ""
            Lymd = ""
            dpGubun = ""
            dpCode = ""
            dpYoyangkiho = ""
            ohCode = ""
            omCode = ""
            Saup = ""
            Hanbang = ""
            isTrust = False
            Ymd = ""
            Key = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Pairs one snTotalSubRecord for each subtotal category with the line's overall amounts.
    ''' dlAuto has the same Double type as in detailCodeListRecord and detailDiseaseListRecord.
    ''' </summary>
    Structure detailItemListRecord
        Dim dlAuto As Double
        Dim jinR As snTotalSubRecord
        Dim InpatientFirstSubtotal As snTotalSubRecord
        Dim InpatientSecondSubtotal As snTotalSubRecord
        Dim InpatientSubtotal As snTotalSubRecord
        Dim dietR As snTotalSubRecord
        Dim DrugFirstSubtotal As snTotalSubRecord
        Dim DrugSecondSubtotal As snTotalSubRecord
        Dim jusa1R As snTotalSubRecord
        Dim jusa2R As snTotalSubRecord
        Dim machiR As snTotalSubRecord
        Dim susulR As snTotalSubRecord
        Dim labR As snTotalSubRecord
        Dim xrayR As snTotalSubRecord
        Dim xraychiryoR As snTotalSubRecord
        Dim jaeryoR As snTotalSubRecord
        Dim ihakR As snTotalSubRecord
        Dim jongR As snTotalSubRecord
        Dim bloodR As snTotalSubRecord
        Dim CtSubtotal As snTotalSubRecord
        Dim MriSubtotal As snTotalSubRecord
        Dim PetScanSubtotal As snTotalSubRecord
        Dim sonoR As snTotalSubRecord
        Dim InsuranceSubtotal As snTotalSubRecord
        Dim kitaR As snTotalSubRecord
        Dim LowDrgSubtotal As snTotalSubRecord
        Dim hsisulR As snTotalSubRecord
        Dim PhysicalTherapySubtotal As snTotalSubRecord
        Dim hchupyakR As snTotalSubRecord
        Dim belowR As snTotalSubRecord
        Dim NonPaymentSubtotal As snTotalSubRecord
        Dim drgR As snTotalSubRecord
        Dim ldrgchongR As snTotalSubRecord
        Dim WeightedDrgSubtotal As snTotalSubRecord
        Dim totalR As snTotalSubRecord

        ''' <summary>
        ''' bonIndex is the only String among these trailing fields and Ilsu the only Integer; the
        ''' rest are Double.
        ''' </summary>
        Dim bonIndex As String
        Dim Ilsu As Integer
        Dim Schong As Double
        Dim ChongKumak As Double
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim bigupKumak As Double
        Dim jangKumak As Double
        Dim jiwonKumak As Double
        Dim allKumak As Double
        Dim allChongKumak As Double
        Dim aChongKumak As Double
        Dim bChongKumak As Double
        Dim bChungKumak As Double
        Dim pregKumak As Double
        Dim pregBigup As Double
        Dim daebulKumak As Double
        Dim sangKumak As Double
        Dim drugMargin As Double
        Dim bbonKumak As Double
        Dim pchongKumak As Double
        Dim pchungKumak As Double
        Dim pbonKumak As Double
        Dim pbchungKumak As Double
        Dim notPayKumak As Double

        ''' <summary>
        ''' Resets all 34 snTotalSubRecord members through their own Initialize and then zeros the
        ''' scalar totals. Adding a new subtotal field means adding both its declaration and a call
        ''' here; otherwise a reused record keeps that subtotal's old figures while the others are
        ''' cleared.
        ''' </summary>
        Public Sub Initialize()
            dlAuto = 0

            jinR.Initialize()
            InpatientFirstSubtotal.Initialize()
            InpatientSecondSubtotal.Initialize()
            InpatientSubtotal.Initialize()
            dietR.Initialize()
            DrugFirstSubtotal.Initialize()
            DrugSecondSubtotal.Initialize()
            jusa1R.Initialize()
            jusa2R.Initialize()
            machiR.Initialize()
            susulR.Initialize()
            labR.Initialize()
            xrayR.Initialize()
            xraychiryoR.Initialize()
            jaeryoR.Initialize()
            ihakR.Initialize()
            jongR.Initialize()
            bloodR.Initialize()
            CtSubtotal.Initialize()
            MriSubtotal.Initialize()
            PetScanSubtotal.Initialize()
            sonoR.Initialize()
            InsuranceSubtotal.Initialize()
            kitaR.Initialize()
            LowDrgSubtotal.Initialize()
            hsisulR.Initialize()
            PhysicalTherapySubtotal.Initialize()
            hchupyakR.Initialize()
            belowR.Initialize()
            NonPaymentSubtotal.Initialize()
            drgR.Initialize()
            ldrgchongR.Initialize()
            WeightedDrgSubtotal.Initialize()
            totalR.Initialize()

            bonIndex = ""
            Ilsu = 0
            Schong = 0
            ChongKumak = 0
            bonKumak = 0
            chungKumak = 0
            bigupKumak = 0
            jangKumak = 0
            jiwonKumak = 0
            allKumak = 0
            allChongKumak = 0
            aChongKumak = 0
            bChongKumak = 0
            bChungKumak = 0
            pregKumak = 0
            pregBigup = 0
            daebulKumak = 0
            sangKumak = 0
            drugMargin = 0
            bbonKumak = 0
            pchongKumak = 0
            pchungKumak = 0
            pbonKumak = 0
            pbchungKumak = 0
            notPayKumak = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one disease row. dlAuto and Seq are the only numeric fields, and Initialize sets them
    ''' to 0 and every string to "".
    ''' </summary>
    Structure detailDiseaseListRecord
        Dim dlAuto As Double
        Dim Seq As Integer
        Dim skCode As String
        Dim skMyung As String
        Dim Part As String
        Dim Kwamok As String
        Dim Symd As String
        Dim Result As String
        Dim Sanghae As String
        Dim specialCode As String
        Dim docKind As String
        Dim docMeonheo As String

        Public Sub Initialize()
            dlAuto = 0
            Seq = 0
            skCode = ""
            skMyung = ""
            Part = ""
            Kwamok = ""
            Symd = ""
            Result = ""
            Sanghae = ""
            specialCode = ""
            docKind = ""
            docMeonheo = ""
        End Sub

    End Structure

    ''' <summary>
    ''' Carries everything one printed statement needs: header strings, a barcode number with its
    ''' file name and image, the code rows, three subtotal records and page counters.
    ''' </summary>
    Structure detailPrintRecord
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Symd As String
        Dim Eymd As String
        Dim Suname As String
        Dim Sex As String
        Dim birthDay As String
        Dim hosName As String
        Dim hosTel As String
        Dim hosSaupNO As String
        Dim hosDaepyo As String
        Dim barcodeNumber As String
        Dim barcodeFile As String
        ''' <summary>
        ''' Initialize only sets this reference to Nothing and does not call Dispose, so disposing
        ''' any image previously assigned stays with whoever created it. Copies of the record share
        ''' the same Image object.
        ''' </summary>
        Dim imgBarcode As Drawing.Image
        Dim Jongbl As String
        Dim Gongsang As String
        Dim bsCode As String
        Dim yuhyungMyung As String
        Dim guadianName As String
        Dim guadianRelation As String
        Dim Bigo As String
        Dim Pymd As String
        Dim pGigan As String
        Dim Meonheo As String
        Dim examTitle As Boolean
        Dim hanCheck As String

        ''' <summary>
        ''' After Initialize, this array holds one element at index 0. Copying the record copies
        ''' only the array reference, so changes to elements made through either copy appear in
        ''' both.
        ''' </summary>
        Dim DetailCodeRecords() As detailCodeListRecord
        Dim TotalSubRecord As snTotalSubRecord
        Dim ResultSubRecord As snTotalSubRecord
        Dim DetailSubRecord As snTotalSubRecord

        ''' <summary>
        ''' Pages and Page both start at 0 after Initialize, so neither holds a valid page number
        ''' until it is set.
        ''' </summary>
        Dim Pages As Integer
        Dim Page As Integer

        ''' <summary>
        ''' Resets header strings to "", examTitle to False and the image to Nothing, sets hanCheck
        ''' to "0", sizes DetailCodeRecords to one element and clears the three subtotal records
        ''' through their own Initialize.
        ''' </summary>
        Public Sub Initialize()
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Symd = ""
            Eymd = ""
            Suname = ""
            Sex = ""
            birthDay = ""
            hosName = ""
            hosTel = ""
            hosSaupNO = ""
            barcodeNumber = ""
            barcodeFile = ""
            imgBarcode = Nothing
            Jongbl = ""
            Gongsang = ""
            bsCode = ""
            yuhyungMyung = ""
            guadianName = ""
            guadianRelation = ""
            hosDaepyo = ""
            Bigo = ""
            Pymd = ""
            pGigan = ""
            Meonheo = ""
            examTitle = False
            ' hanCheck is the only field here reset to "0" instead of "". A test such as hanCheck
            ' = "0" is therefore True right after Initialize, while hanCheck = "" is False.
            hanCheck = "0"

            ReDim DetailCodeRecords(0)
            TotalSubRecord.Initialize()
            ResultSubRecord.Initialize()
            DetailSubRecord.Initialize()
            Pages = 0
            Page = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one fee-table row in which most of the switch fields are strings, not Booleans.
    ''' Reading them correctly depends on the "0" defaults that Initialize writes.
    ''' </summary>
    Structure sugaStructure
        Dim Code As String
        Dim Ymd As String
        Dim Bunryu As String
        Dim korMyung As String
        Dim engMyung As String
        Dim Gasan As String
        Dim Susul As String
        Dim lDanga As Double
        Dim Danga As Double
        Dim yDanga As Double
        Dim Jumsu As Double
        Dim Sanmyung As String
        Dim Jang As String
        Dim Subs As String
        Dim sBunryu As String
        Dim hCode As String
        Dim mCode As String
        Dim Gubun As String
        Dim Gu As String
        Dim Multiple As String
        Dim Jungji As String
        Dim Index As String
        Dim gIndex As String
        Dim Gonghyu As String
        Dim Simya As String
        Dim Nai As String
        Dim Noin As String
        Dim Ilban As String
        Dim Hyungbu As String
        Dim Sunghyung As String
        Dim Neuro As String
        Dim Check As String
        Dim jaboNot As String
        Dim jaboSelect As String
        Dim jaboList As String
        Dim lDrg As String
        Dim wDrg As String
        Dim Jabo As String
        Dim Change As String
        Dim ER As String
        Dim Xray As String
        Dim Drg As String
        Dim Quality As String
        Dim hmChange As String
        Dim spCode As String
        Dim Np As String

        ''' <summary>
        ''' Text fields (Code, Ymd, the names, Gasan, Susul, Sanmyung, Jang, Subs, sBunryu, hCode,
        ''' mCode, Gubun, Gu, Jungji, spCode) become "". Multiple, Index, gIndex and every switch
        ''' from Gonghyu through Np except spCode become "0". For example, after Initialize Simya =
        ''' "0" and Jungji = "", so Simya = "1" is False and Jungji = "" is True.
        ''' </summary>
        Public Sub Initialize()
            Code = ""
            Ymd = ""
            Bunryu = ""
            korMyung = ""
            engMyung = ""
            Gasan = ""
            Susul = ""
            ' lDanga, Danga, yDanga and Jumsu are this structure's only numeric fields, all
            ' Double, and Initialize sets each of them to 0.
            lDanga = 0
            Danga = 0
            yDanga = 0
            Jumsu = 0
            Sanmyung = ""
            Jang = ""
            Subs = ""
            sBunryu = ""
            hCode = ""
            mCode = ""
            Gubun = ""
            Gu = ""
            Multiple = "0"
            Jungji = ""
            Index = "0"
            gIndex = "0"
            Gonghyu = "0"
            Simya = "0"
            Nai = "0"
            Noin = "0"
            Ilban = "0"
            Hyungbu = "0"
            Sunghyung = "0"
            Neuro = "0"
            Check = "0"
            jaboNot = "0"
            jaboSelect = "0"
            jaboList = "0"
            lDrg = "0"
            wDrg = "0"
            Jabo = "0"
            Change = "0"
            ER = "0"
            Xray = "0"
            Drg = "0"
            Quality = "0"
            hmChange = "0"
            spCode = ""
            Np = "0"
        End Sub

    End Structure

    ''' <summary>
    ''' Holds one drug-price row. Danga, Tejang, jbDanga and IlDanga are Double; every other field
    ''' is a String.
    ''' </summary>
    Structure yakgaStructure
        Dim Code As String
        Dim Ymd As String
        Dim delGu As String
        Dim Danga As Double
        Dim Tejang As Double
        Dim Toyeo As String
        Dim Myung As String
        Dim Fixed As String
        Dim Danwi As String
        Dim Site As String
        Dim Bunryu As String
        Dim Sungbun As String
        Dim Junmun As String
        Dim TejangGu As String
        Dim Dongdeung As String
        Dim Daeche As String
        Dim Yewe1 As String
        Dim Yewe2 As String
        Dim Yewe3 As String
        Dim Jojegu As String
        Dim Bigub As String
        Dim Dur As String
        Dim Age As String
        Dim ageDanwi As String
        Dim Cymd As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String

        Dim siteCode As String
        Dim Gu As String
        Dim Yewe As String
        Dim Bohun As String
        Dim jbDanga As Double
        Dim IlDanga As Double
        Dim Rarity As String
        Dim yaNot As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String
        Dim equalCode As String
        Dim cFixed As String
        Dim Bigo As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String

        ''' <summary>
        ''' Multiple resets to "" here, whereas sugaStructure resets its Multiple to "0". Code that
        ''' reads both must not expect the same empty value from each.
        ''' </summary>
        Dim Multiple As String
        Dim Gupyeo As String

        ''' <summary>
        ''' Sets the four Double prices to 0 and every string, including Multiple and Gupyeo, to "".
        ''' No field is given the "0" default that sugaStructure uses.
        ''' </summary>
        Public Sub Initialize()
            Code = ""
            Ymd = ""
            delGu = ""
            Danga = 0
            Tejang = 0
            Toyeo = ""
            Myung = ""
            Fixed = ""
            Danwi = ""
            Site = ""
            Bunryu = ""
            Sungbun = ""
            Junmun = ""
            TejangGu = ""
            Dongdeung = ""
            Daeche = ""
            Yewe1 = ""
            Yewe2 = ""
            Yewe3 = ""
            Jojegu = ""
            Bigub = ""
            Dur = ""
            Age = ""
            ageDanwi = ""
            Cymd = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""

            siteCode = ""
            Gu = ""
            Yewe = ""
            Bohun = ""
            jbDanga = 0
            IlDanga = 0
            Rarity = ""
            yaNot = ""
            Etc4 = ""
            Etc5 = ""
            Etc6 = ""
            equalCode = ""
            cFixed = ""
            Bigo = ""
            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""

            Multiple = ""
            Gupyeo = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one material row. Danga is its only numeric field (Double); Multiple and every other
    ''' field are Strings that Initialize resets to "".
    ''' </summary>
    Structure jaeryoStructure
        Dim Code As String
        Dim Ymd As String
        Dim Myung As String
        Dim Size As String
        Dim Danwi As String
        Dim Danga As Double
        Dim Site As String
        Dim Jaejil As String
        Dim suibSite As String
        Dim Gupyeo As String
        Dim Multiple As String
        Dim classCode As String
        Dim className As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String

        Public Sub Initialize()
            Code = ""
            Ymd = ""
            Myung = ""
            Size = ""
            Danwi = ""
            Danga = 0
            Site = ""
            Jaejil = ""
            suibSite = ""
            Gupyeo = ""
            Multiple = ""
            classCode = ""
            className = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Every field is a String except MaxIlto, which is a Double. Counts such as Haesu, Ilto, Day,
    ''' MinIlto and AddIlto are therefore text. After Initialize they hold "", and CDbl("") throws
    ''' InvalidCastException while Val("") returns 0.
    ''' </summary>
    Structure ysStructure
        Dim Code As String
        Dim hmCode As String
        Dim Yakgu As String
        Dim sutakGu As String
        Dim Yoyangno As String
        Dim Bunryu As String
        Dim Danwi As String
        Dim DCode As String
        Dim Haesu As String
        Dim Ilto As String
        Dim Day As String
        Dim buCode As String
        Dim skCode As String
        Dim Jungji As String
        Dim Yewe As String
        Dim gmCode As String
        Dim Amp As String
        Dim DayCheck As String
        Dim HaesuCheck As String
        Dim Yongbup As String
        Dim Jobang As String
        Dim Chamgo As String
        Dim Sungbun As String
        Dim Username As String
        Dim Minwg As String
        Dim Maxwg As String
        Dim Addwg As String
        Dim MinIlto As String
        Dim AddIlto As String
        Dim WeChk As String
        Dim Jinchal As String
        ''' <summary>
        ''' MaxIlto is the only numeric field, so it alone can be compared with a number without
        ''' conversion; Initialize sets it to 0.
        ''' </summary>
        Dim MaxIlto As Double
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String

        Dim acctDept As String
        Dim acctMyung As String

        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String

        Dim productCode As String
        Dim Special As String
        Dim notBatch As String

        Dim Etc11 As String
        Dim Etc12 As String
        Dim Etc13 As String
        Dim Etc14 As String
        Dim Etc15 As String
        Dim Etc16 As String
        Dim Etc17 As String
        Dim Etc18 As String
        Dim Etc19 As String
        Dim Etc20 As String
        Dim notActing As String

        ''' <summary>
        ''' Resets every string, from Code through notActing, to "" and MaxIlto to 0, so no field is
        ''' left as Nothing.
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
            Jinchal = ""
            MaxIlto = 0
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Etc6 = ""
            acctDept = ""
            acctMyung = ""

            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""

            productCode = ""
            Special = ""
            notBatch = ""

            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
            Etc16 = ""
            Etc17 = ""
            Etc18 = ""
            Etc19 = ""
            Etc20 = ""
            notActing = ""
        End Sub
    End Structure


    ''' <summary>
    ''' Holds one code row with price fields. Tejang and the six Bo/Jb Danga fields plus IlDanga are
    ''' Double, AddPct and MinusPct are Integer, and every other field is a String.
    ''' </summary>
    Structure jkStructure
        Dim Code As String
        Dim Ymd As String
        Dim yCode As String
        Dim korMyung As String
        Dim engMyung As String
        Dim engName As String
        Dim Tejang As Double
        Dim boGu As String
        Dim boGasan As String
        Dim jbGu As String
        Dim jbGasan As String
        Dim sjGu As String
        Dim sjGasan As String
        Dim GhCheck As String
        Dim SmCheck As String
        Dim NaiCheck As String
        Dim XrayCheck As String
        Dim MaCheck As String
        Dim yCodeCheck As String
        Dim BoDanga As Double
        Dim BoKDanga As Double
        Dim BoSDanga As Double
        Dim jbDanga As Double
        Dim JbKDanga As Double
        Dim JbSDanga As Double
        Dim IlDanga As Double
        Dim NoinCheck As String
        Dim Extend As String
        Dim Daeche As String
        Dim Username As String
        ''' <summary>
        ''' AddPct and MinusPct are Integer, so only whole-number percentages fit; assigning 2.5
        ''' rounds it to 2 under VB's banker's rounding. Initialize sets both to 0.
        ''' </summary>
        Dim AddPct As Integer
        Dim MinusPct As Integer

        Dim Dur As String
        Dim Age As String
        Dim ageDanwi As String

        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String

        Dim Multiple As String

        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String

        ''' <summary>
        ''' Sets every Double and Integer field to 0 and every String, including Multiple, to "",
        ''' leaving no field as Nothing after a reset.
        ''' </summary>
        Public Sub Initialize()
            Code = ""
            Ymd = ""
            yCode = ""
            korMyung = ""
            engMyung = ""
            engName = ""
            Tejang = 0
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
            BoDanga = 0
            BoKDanga = 0
            BoSDanga = 0
            jbDanga = 0
            JbKDanga = 0
            JbSDanga = 0
            IlDanga = 0
            NoinCheck = ""
            Extend = ""
            Daeche = ""
            Username = ""
            AddPct = 0
            MinusPct = 0

            Dur = ""
            Age = ""
            ageDanwi = ""

            Etc1 = ""
            Etc2 = ""
            Etc3 = ""

            Multiple = ""

            Etc4 = ""
            Etc5 = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""
        End Sub
    End Structure
End Class
