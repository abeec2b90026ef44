''' <summary>
''' Sostituto della scheda LANRODEX: un programma da console sull'altro capo del cavo virtuale
''' (socat). Legge i comandi che FenriLia scrive (una lettera, oppure ">" o "<" seguiti da cifre,
''' senza terminatore) e risponde con righe che finiscono in CR LF. Registra e riproduce in tempo
''' reale: una locazione dura R / 1000 / 640 secondi, R resistenza dell'oscillatore in ohm.
''' Avvio: Scheda.exe porta [R = 82000] [codice modello = 11100]
''' </summary>
Module Scheda

    Private Porta As SerialPort
    Private Secondi_Loc As Double = 82000 / 1000 / 640
    Private Modello As String = "11100"

    Private Inizio, Fine As Integer
    Private Intervalli As New List(Of Integer())    ' locazioni registrate: {da, a}
    Private Stato As String = "OK PU RDY 1"         ' risposta a "S" quando è libera
    Private Termine As Date                         ' fine della riproduzione o registrazione in corso

    Sub Main(ByVal Argomenti As String())
        If Argomenti.Length > 1 Then Secondi_Loc = CDbl(Argomenti(1)) / 1000 / 640
        If Argomenti.Length > 2 Then Modello = Argomenti(2)
        Porta = New SerialPort(Argomenti(0), 9600, Parity.None, 8, StopBits.One)
        Porta.Open()
        Dim Blocco(255) As Byte
        Do
            Dim Letti As Integer = Porta.Read(Blocco, 0, Blocco.Length)
            Esegui(Text.Encoding.ASCII.GetString(Blocco, 0, Letti))
        Loop
    End Sub

    Private Sub Esegui(ByVal Comandi As String)
        Dim n As Integer = 1
        Do While n <= Comandi.Length
            Dim Comando As String = Mid(Comandi, n, 1)
            Dim Numero As String = ""
            n += 1
            If Comando = ">" Or Comando = "<" Then
                Do While n <= Comandi.Length AndAlso Char.IsDigit(Comandi(n - 1))
                    Numero &= Comandi(n - 1)
                    n += 1
                Loop
            End If
            If Now >= Termine Then Stato = "OK PU RDY 1"
            Select Case Comando
                Case "W"
                    Ferma()
                    Rispondi("100010000000")
                Case "S"
                    Rispondi("Status---> " & Stato)
                Case "I"
                    Rispondi(Modello & "000" & Locazioni())
                Case ">"
                    Inizio = Val(Numero)
                    Rispondi("startAddr:" & Inizio)
                Case "<"
                    Fine = Val(Numero)
                    Rispondi("endAddr:" & Fine)
                Case "e"
                    Intervalli.RemoveAll(Function(I) I(0) <= Fine And I(1) >= Inizio)
                    Rispondi("Status---> OK PU RDY 1")
                Case "r"
                    Intervalli.Add({Inizio, Fine})
                    Occupa("CMD_ERR PU Not_RDY 1000", Fine - Inizio + 1)
                    Rispondi("Status---> OK PU RDY 1001")
                Case "y"
                    Occupa("CMD_ERR PU Not_RDY 101", Fine - Inizio + 1)
                    Rispondi("Status---> OK PU RDY 101")
                Case "Y"
                    Occupa("CMD_ERR PU Not_RDY 100", Intervalli.Sum(Function(I) I(1) - I(0) + 1))
                    Rispondi("Status---> OK PU Not_RDY 100")
                Case "E"
                    Intervalli.Clear()
                    Rispondi("Status---> OK PU RDY 1")
                Case "P"
                    Ferma()
                    Rispondi("Status---> OK PU RDY 1")
            End Select
        Loop
    End Sub

    ''' <summary>La scheda resta occupata per il tempo delle locazioni date.</summary>
    Private Sub Occupa(ByVal Occupata As String, ByVal Numero_Loc As Integer)
        Stato = Occupata
        Termine = Now.AddSeconds(Numero_Loc * Secondi_Loc)
    End Sub

    Private Sub Ferma()
        Stato = "OK PU RDY 1"
        Termine = Now
    End Sub

    ''' <summary>Locazioni del modello, come le conta Frm_Menu per il modello di ogni codice.</summary>
    Private Function Locazioni() As Integer
        Select Case Modello
            Case "11100" : Return 1919
            Case "11101" : Return 1679
            Case "11110" : Return 1439
            Case "11000" : Return 1199
            Case "11001" : Return 959
            Case "11010" : Return 719
            Case "10100" : Return 479
            Case "10101" : Return 399
            Case "10110" : Return 319
            Case Else : Return 239
        End Select
    End Function

    Private Sub Rispondi(ByVal Riga As String)
        Porta.Write(Riga & vbCrLf)
    End Sub

End Module
