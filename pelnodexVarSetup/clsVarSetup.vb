' Written here in place of the program's own VarSetup library, which is not part of this
' repository: only the user record that clsCalculateStructure.ReviewCalculation.vb creates,
' with no members, since nothing reads or writes one.
Public Class clsVarSetup
    Public Class userRecord
    End Class
End Class
