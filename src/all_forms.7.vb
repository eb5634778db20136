' Ends the application on a button click through End, and supplies single-precision Min and Max
' helpers returning the smaller or larger of two values.
Partial Public Class all_forms
    Inherits Form

    Private Sub Button1c_Click(sender As Object, e As EventArgs) Handles Button1c.Click
        End
    End Sub

    Public Function Min(ByVal ZZ1 As Single, ByVal ZZ2 As Single) As Single
        If ZZ1 < ZZ2 Then Min = ZZ1 Else Min = ZZ2
    End Function

    Public Function Max(ByVal ZZ1 As Single, ByVal ZZ2 As Single) As Single
        If ZZ1 < ZZ2 Then Max = ZZ2 Else Max = ZZ1
    End Function
End Class
