Public Module SQL_GPA

    ''' <summary>
    ''' Select text for the subjects a student has credits for, with their credit weights
    ''' (Subject_ID, Grade_Weight), filled into Stbl_Subjects by Main.Calc_GPA. The caller adds
    ''' @StudentID.
    ''' </summary>
    Public Function Calcul_Grade(ByVal Student_ID As String) As String
        Return "SELECT * FROM Stbl_Subjects WHERE Subject_ID IN (SELECT Subject_ID FROM Stbl_CreditsDone WHERE StudentID = @StudentID)"
    End Function

End Module
