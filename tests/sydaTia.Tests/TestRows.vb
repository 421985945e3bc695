''' <summary>
''' Builds query-shaped rows for the tests: one row whose table has the named columns (prefix plus
''' each name), every cell holding fill unless a name/value pair sets it.
''' </summary>
Friend Module TestRows
    Function Row(prefix As String, columns As String, fill As Object, ParamArray values() As Object) As DataRow
        Dim t As New DataTable()
        Dim names = columns.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).ToList()
        For i = 0 To values.Length - 1 Step 2
            If Not names.Contains(values(i)) Then names.Add(values(i))
        Next
        For Each n In names
            t.Columns.Add(prefix & n, GetType(Object)).DefaultValue = fill
        Next
        Dim r = t.NewRow()
        For i = 0 To values.Length - 1 Step 2
            r(prefix & values(i)) = values(i + 1)
        Next
        t.Rows.Add(r)
        Return r
    End Function

    ''' <summary>Calls Initialize on a new value of each named structure.</summary>
    Sub InitializeEach(names As String)
        For Each n In names.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim t = GetType(clsCalculateStructure).GetNestedType(n)
            Assert.True(t IsNot Nothing, n)
            t.GetMethod("Initialize").Invoke(Activator.CreateInstance(t), Nothing)
        Next
    End Sub
End Module
