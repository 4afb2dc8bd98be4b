Module CContains
    ''' <summary>
    ''' Builds a run of characters that must match the start of WordToFind, ignoring case; a
    ''' mismatch shortens the run from its front until it matches again.
    ''' </summary>
    Public Function LineContains(ByVal SearchString As String, ByVal WordToFind As String) As Boolean
        Dim i As Integer = 1
        Dim Contains As Boolean
        Dim Chk As String
        For Each c As Char In SearchString
            Chk &= c
            If (Chk.ToLower = WordToFind.ToLower) Then
                Contains = True
                ' True once the run equals the whole of WordToFind; leaving the loop returns the
                ' default False.
                Return True
            ElseIf (Chk.ToLower = WordToFind.ToLower.Substring(0, i)) Then
                Contains = True
            Else
                Contains = False
                ' The run drops its first characters until it is a start of WordToFind again, so
                ' a partial match does not hide an occurrence that begins inside it.
                Do Until Chk.ToLower = WordToFind.ToLower.Substring(0, Chk.Length)
                    Chk = Chk.Substring(1)
                Loop
                i = Chk.Length
            End If
            ' Capping i at the word length keeps Substring within bounds.
            If (i < (WordToFind.Length)) Then i += 1 Else i = WordToFind.Length
        Next
    End Function
End Module
