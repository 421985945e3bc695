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

    ''' <summary>
    ''' Sets each named field of the record to a stale value, calls Initialize and returns the
    ''' names of the fields that still hold it ("" when Initialize cleared them all). The record is
    ''' taken as ValueType, not Object, so VB hands on the boxed record itself and not a copy.
    ''' </summary>
    Function KeptByInitialize(record As ValueType, names As String) As String
        Dim kept As New List(Of String)
        Dim fields = names.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(
            Function(n) record.GetType().GetField(n, Reflection.BindingFlags.Instance Or
                                                     Reflection.BindingFlags.Public Or
                                                     Reflection.BindingFlags.NonPublic)).ToList()
        Dim stale As New Dictionary(Of String, Object)
        For Each f In fields
            Dim v As Object = If(f.FieldType Is GetType(String), "stale",
                              If(f.FieldType Is GetType(Boolean), CObj(True),
                              If(f.FieldType Is GetType(Object), New Object, Convert.ChangeType(7, f.FieldType))))
            f.SetValue(record, v)
            stale(f.Name) = v
        Next
        record.GetType().GetMethod("Initialize").Invoke(record, Nothing)
        For Each f In fields
            If Equals(f.GetValue(record), stale(f.Name)) Then kept.Add(f.Name)
        Next
        Return String.Join(" ", kept)
    End Function
End Module
