Module Program
    Sub Main()
        ' A query result with jr_* columns, as the calculation code receives it.
        Dim t As New DataTable("jr")
        t.Columns.Add("jr_saup")
        t.Columns.Add("jr_chart")
        t.Columns.Add("jr_ymd")
        t.Columns.Add("jr_age")
        t.Columns.Add("jr_insign", GetType(Byte()))
        t.Rows.Add(" 01 ", "00012345", "20261215", "42y", Encoding.GetEncoding(949).GetBytes("홍길동"))
        t.Rows.Add("01", "00067890", "20261214", "7", DBNull.Value)
        For Each dr As DataRow In t.Rows
            Dim jr As New clsCalculateStructure.jrRecord(dr)
            Console.WriteLine("jr: Saup={0} Chart={1} ServiceDate={2} Age={3} inSign={4}",
                              jr.Saup, jr.Chart, jr.ServiceDate, jr.Age, If(jr.inSign, "(none)"))
        Next

        ' An order: a pharmacy code with a ward code, sent on request.
        Dim jy As New clsCalculateStructure.jyRecord
        jy.Initialize()
        jy.bCode = "01" : jy.hCode = "04" : jy.Wecode = "W1" : jy.Send = "R"
        Console.WriteLine("jy: CanSendToYakguk={0} CanSendToJusasil={1} CanSendToJiwon={2}",
                          jy.CanSendToYakguk, jy.CanSendToJusasil, jy.CanSendToJiwon)

        ' A per-date record reset for reuse.
        Dim cd As New clsCalculateStructure.calculateDateRecord
        cd.Initialize()
        Console.WriteLine("calculateDate: hkR {0} by {1}, jyR {2} slot(s), jrR.Duty={3}",
                          cd.hkR.GetLength(0), cd.hkR.GetLength(1), cd.jyR.Length, cd.jrR.Duty)
    End Sub
End Module
