''' <summary>
''' Lettura e scrittura dei file INI con le regole dei "private profile" di Windows: righe
''' [sezione] e chiave=valore, nomi confrontati senza distinguere maiuscole e minuscole, valore
''' predefinito quando manca il file, la sezione o la chiave. La scrittura crea il file, la sezione
''' o la chiave, oppure sostituisce il valore sul posto, lasciando invariate tutte le altre righe.
''' </summary>
Module INI

    Public Function Leggi_INI(ByVal Percorso As String, ByVal Sezione As String, ByVal Chiave As String, ByVal Predefinito As String) As String
        If Not IO.File.Exists(Percorso) Then Return Predefinito
        Dim Righe As New List(Of String)(IO.File.ReadAllLines(Percorso))
        Dim Riga As Integer = Cerca_Chiave(Righe, Sezione, Chiave, Nothing, Nothing)
        If Riga < 0 Then Return Predefinito
        Return Mid(Righe(Riga), InStr(Righe(Riga), "=") + 1).Trim()
    End Function

    Public Sub Scrivi_INI(ByVal Percorso As String, ByVal Sezione As String, ByVal Chiave As String, ByVal Valore As String)
        Dim Righe As New List(Of String)
        Dim Riga_Sezione, Fine_Sezione As Integer
        If IO.File.Exists(Percorso) Then Righe.AddRange(IO.File.ReadAllLines(Percorso))
        Dim Riga As Integer = Cerca_Chiave(Righe, Sezione, Chiave, Riga_Sezione, Fine_Sezione)
        If Riga >= 0 Then
            Righe(Riga) = Chiave & "=" & Valore
        ElseIf Riga_Sezione >= 0 Then
            Righe.Insert(Fine_Sezione, Chiave & "=" & Valore)
        Else
            Righe.Add("[" & Sezione & "]")
            Righe.Add(Chiave & "=" & Valore)
        End If
        IO.File.WriteAllLines(Percorso, Righe)
    End Sub

    ''' <summary>
    ''' Restituisce la riga della chiave nella sezione, o -1. Riga_Sezione riceve la riga
    ''' [sezione] (-1 se manca) e Fine_Sezione la riga dopo l'ultima riga non vuota della sezione.
    ''' </summary>
    Private Function Cerca_Chiave(ByVal Righe As List(Of String), ByVal Sezione As String, ByVal Chiave As String, _
                                  ByRef Riga_Sezione As Integer, ByRef Fine_Sezione As Integer) As Integer
        Dim Testo As String
        Riga_Sezione = -1
        For n As Integer = 0 To Righe.Count - 1
            Testo = Righe(n).Trim()
            If Testo.StartsWith("[") And InStr(Testo, "]") > 0 Then
                If Riga_Sezione >= 0 Then Exit For
                If String.Equals(Mid(Testo, 2, InStr(Testo, "]") - 2).Trim(), Sezione, StringComparison.OrdinalIgnoreCase) Then
                    Riga_Sezione = n
                    Fine_Sezione = n + 1
                End If
            ElseIf Riga_Sezione >= 0 And Testo.Length > 0 Then
                Fine_Sezione = n + 1
                If InStr(Testo, "=") > 0 AndAlso String.Equals(Mid(Testo, 1, InStr(Testo, "=") - 1).Trim(), Chiave, StringComparison.OrdinalIgnoreCase) Then
                    Return n
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Gli stessi file INI con i nomi Read e Write.
    ''' </summary>
    Public Class FileINI
        Public Shared Function Read(ByVal Percorso As String, ByVal Sezione As String, ByVal Chiave As String, ByVal Predefinito As String) As String
            Return Leggi_INI(Percorso, Sezione, Chiave, Predefinito)
        End Function

        Public Shared Sub Write(ByVal Percorso As String, ByVal Sezione As String, ByVal Chiave As String, ByVal Valore As String)
            Scrivi_INI(Percorso, Sezione, Chiave, Valore)
        End Sub
    End Class

End Module
