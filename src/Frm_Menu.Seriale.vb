' Reads each line that arrives from the serial device and sets the form's buttons, status bar and
' model selection from it. It also sends the command strings that start each exchange with the
' device. Invio_Seriale writes a command and stores in LANRODEX_Funzione the name under which
' replies are awaited. Controlla_Dato_Seriale then reads every incoming line twice: once against
' the generic status strings, then under that pending function, which a matching reply clears or
' replaces with the next command of a chain. Timer_StatoLANRODEX sends the "S" status poll, a send
' with a function switches it off, and the branch that sees the awaited reply usually switches it
' back on. Recording runs ">", "<", "e", "r" and playing a range runs ">y", "<y", "y", each step
' sent when the previous reply arrives.
Imports System.IO.Ports
Imports System.Threading
Partial Public Class Frm_Menu

#Region "Ricezione Seriale"
    'Delegate sub
    Private Delegate Sub CambiaTesto(ByVal dato As String)
    ''' <summary>
    ''' Called with one received line. The status block and the LANRODEX_Funzione block both see it,
    ''' in that order, so one reply can change the buttons twice. For example "Status---&gt; OK PU
    ''' RDY 1" while "P" is pending is first handled as a generic ready status and then closes the
    ''' "P" command.
    ''' </summary>
    Private Sub Controlla_Dato_Seriale(ByVal dato As String)
        ' With Resume Next a statement that throws is skipped and parsing goes on with the next
        ' one, so a failing UI update does not stop the rest of the branch.
        On Error Resume Next
        ' The line is kept in the shared rx_seriale field, and every check below reads that field
        ' rather than dato.
        rx_seriale = dato
        ' Each line is logged before any parsing, including lines that neither block recognises.
        TXT_LOG.AppendText(dato + vbLf + vbCr) 'Muove il cursore alla fine del testo da inserire
        'Controllo Dato Seriale Ricevuto
        Dim Codice_Modello As String
        Dim Buffer As String
        If rx_seriale.Length > 11 Then
            If Mid$(rx_seriale, 1, 11) = "Status---> " Then 'Status acquisizione Loc
                ' Mid$ is 1-based and the prefix "Status---> " is 11 characters, so position 12 is
                ' the first character of the status. Trimming lets Select Case compare whole
                ' status strings exactly, so "OK PU RDY 1001" does not match "OK PU RDY 1" here.
                Buffer = Mid$(rx_seriale, 12)
                Buffer = Buffer.Trim ' Trim removes leading and trailing spaces.
                Select Case Buffer
                    Case "OK PU RDY 1" ' Fine Caricamento e ora libera
                        ' While a track is recorded LANRODEX_REC is True, so a ready status leaves
                        ' the buttons alone and only the "r" branch below reacts to it.
                        If Not LANRODEX_REC Then
                            StatusBar_LANRODEX.Text = LANRODEX_STATO_NOTHING
                            ' Buttons come back only when neither a test play nor Timer_Play is
                            ' running; otherwise only the status bar text is reset.
                            If Not Test_Play And Not Timer_Play.Enabled Then
                                BT_RiproduzioneLANRODEX_Elimina.Enabled = True
                                BT_RiproduzioneLANRODEX_Controllo.Enabled = True
                                BT_RiproduzioneLANRODEX_Stop.Enabled = False
                                BT_RiproduzioneLANRODEX_Riproduci.Enabled = True

                                BT_LANRODEX_PLAY.Enabled = True
                                BT_LANRODEX_REC.Enabled = True
                                BT_LANRODEX_STOP.Enabled = True
                                BT_LANRODEX_ELIMINA.Enabled = True
                                BT_LANRODEX_PLAY_DA_A.Enabled = True
                            End If
                        End If
                    ' This status and the next two disable only the four playback buttons and set
                    ' the status bar; the BT_LANRODEX_* buttons keep whatever state they had.
                    Case "CMD_ERR PU Not_RDY 100" ' Fine Registrazione Errore
                        BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                        BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                        BT_RiproduzioneLANRODEX_Stop.Enabled = False
                        BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                        StatusBar_LANRODEX.Text = LANRODEX_STATO_PLAY
                    Case "CMD_ERR PU Not_RDY 1000" ' Caricamento Dati........ quindi deve solo inviare
                        BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                        BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                        BT_RiproduzioneLANRODEX_Stop.Enabled = False
                        BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                        StatusBar_LANRODEX.Text = LANRODEX_STATO_REC
                    Case "CMD_ERR PU RDY 1001001" ' Caricamento Dati........ quindi deve solo inviare
                        BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                        BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                        BT_RiproduzioneLANRODEX_Stop.Enabled = False
                        BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                        StatusBar_LANRODEX.Text = LANRODEX_STATO_REC
                    Case "OK PU Not_RDY 0"
                        ' Both not-ready answers resend the pending function code itself as data
                        ' and as function, so pending "Y" writes "Y" again. For ">y" the two
                        ' characters are written, not ">" plus an address, and an empty pending
                        ' function writes nothing and turns polling on through Invio_Seriale.
                        Invio_Seriale(LANRODEX_Funzione, LANRODEX_Funzione)
                    Case "OK NO PU RDY 1"
                        Invio_Seriale(LANRODEX_Funzione, LANRODEX_Funzione)
                End Select

            End If
        End If
        '**************************************************************************
        Select Case LANRODEX_Funzione ' Istruzione Funziona di start
            ' Each Case below handles the command last recorded by Invio_Seriale. A line that does
            ' not satisfy the branch leaves LANRODEX_Funzione as it is, so the same branch checks
            ' the next line too. For "E" the status bar shows the delete state on every line until
            ' the ready status comes.
            Case "E" 'Elimina 
                StatusBar_LANRODEX.Text = LANRODEX_STATO_ELIMINA
                If rx_seriale.Length > 22 Then
                    ' The 22 characters are the 11-character prefix plus "OK PU RDY 1". Only they
                    ' are compared, so a longer status that starts the same way, such as "OK PU
                    ' RDY 1001", is accepted as well.
                    If Mid$(rx_seriale, 1, 22) = "Status---> OK PU RDY 1" Then 'Status acquisizione Loc LANRODEX17240
                        ' Restarting the poll and clearing the function ends the delete exchange;
                        ' no further command is sent from here.
                        Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                        LANRODEX_Funzione = ""
                    End If
                End If

            Case "e" 'Elimina conferma
                If rx_seriale.Length > 22 Then
                    If Mid$(rx_seriale, 1, 22) = "Status---> OK PU RDY 1" Then 'Status acquisizione Loc LANRODEX17240
                        Timer_StatoLANRODEX.Enabled = False
                        ' "e" is sent by the "<" branch once the end address arrives. On ready it
                        ' sends "r", which becomes the pending function and leads to the recording
                        ' start.
                        Invio_Seriale("r", "r")
                    End If
                End If

            Case "I" ' Reset Scheda > INFO !!
                If rx_seriale.Length > 8 Then
                    ' The reply counts only when characters 6 to 8 are "000". The model code is
                    ' then the first five characters.
                    If Mid$(rx_seriale, 6, 3) = "000" Then 'XXXXX000YYYY
                        ' Example: a reply starting "11101000" gives Codice_Modello "11101" and
                        ' selects LANRODEX17210.
                        Codice_Modello = Mid$(rx_seriale, 1, 5)
                        Select Case Codice_Modello
                            '*************************************
                            'LANRODEX X 11100 120sec 1480 LOC
                            Case "11100"
                                CMB_TipoLANRODEX.Text = "LANRODEX17240"
                                '*************************************
                                'LANRODEX X 11101 50sec 600 LOC
                            Case "11101"
                                CMB_TipoLANRODEX.Text = "LANRODEX17210"
                                '*************************************
                                'LANRODEX X 11110 40sec 480 LOC
                            Case "11110"
                                CMB_TipoLANRODEX.Text = "LANRODEX17180"
                                '*************************************
                                'LANRODEX X 11000 30sec 360 LOC
                            Case "11000"
                                CMB_TipoLANRODEX.Text = "LANRODEX17150"
                                '*************************************
                                'LANRODEX X 11001 20sec		240 LOC
                            Case "11001"
                                CMB_TipoLANRODEX.Text = "LANRODEX17120"
                                '*************************************
                                'LANRODEX X 11010 16sec		192 LOC
                            Case "11010"
                                CMB_TipoLANRODEX.Text = "LANRODEX1790"
                                '*************************************
                                'LANRODEX X 10100 12sec	  	144	LOC
                            Case "10100"
                                CMB_TipoLANRODEX.Text = "LANRODEX1760"
                                '*************************************
                                'LANRODEX X 10101 10sec	  	120	LOC
                            Case "10101"
                                CMB_TipoLANRODEX.Text = "LANRODEX1750"
                                '*************************************
                                'LANRODEX X 10110 8sec	  	96	LOC
                            Case "10110"
                                CMB_TipoLANRODEX.Text = "LANRODEX1740"
                                '*************************************
                                'LANRODEX X 10000 4sec	  	48	LOC
                            Case "10000"
                                CMB_TipoLANRODEX.Text = "LANRODEX1730"
                        End Select
                        ' These run for any model code once the "000" check passes, listed or not.
                        ' The pending "I" is cleared, recording is marked off and polling resumes,
                        ' while an unlisted code leaves the combo text unchanged.
                        LANRODEX_Funzione = ""
                        LANRODEX_REC = False
                        Timer_StatoLANRODEX.Enabled = True
                    End If
                End If
            Case "Y" 'Play all LOC
                ' No length check here: on a shorter line Mid$ returns fewer characters, so the
                ' comparison simply fails.
                If Mid$(rx_seriale, 1, 11) = "Status---> " Then 'Status acquisizione Loc
                    Buffer = Mid$(rx_seriale, 12)
                    Buffer = Buffer.Trim
                    ' Any other status leaves LANRODEX_Funzione at "Y", so the next reply is checked
                    ' here again.
                    Select Case Buffer
                        Case "OK PU Not_RDY 100" ' Risposta true del play all loc
                            ' Clearing the function hands later poll replies to the status block.
                            ' Its "OK PU RDY 1" case re-enables the buttons when playback ends,
                            ' unless a test play or Timer_Play is running.
                            StatusBar_LANRODEX.Text = LANRODEX_STATO_PLAY
                            LANRODEX_Funzione = ""
                            Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                            BT_LANRODEX_PLAY.Enabled = False
                            BT_LANRODEX_REC.Enabled = False
                            BT_LANRODEX_STOP.Enabled = True
                            BT_LANRODEX_ELIMINA.Enabled = False
                            BT_LANRODEX_PLAY_DA_A.Enabled = False
                            BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                            BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                            BT_RiproduzioneLANRODEX_Stop.Enabled = False
                            BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                    End Select

                End If
            ' LANRODEX_Funzione is not cleared in this branch, so each later status poll reply is read
            ' here again. Only "OK PU RDY 1" re-enables the controls.
            Case "y" ' Fine play
                If Mid$(rx_seriale, 1, 11) = "Status---> " Then 'Status acquisizione Loc
                    Buffer = Mid$(rx_seriale, 12)
                    Buffer = Buffer.Trim
                    Select Case Buffer
                        ' Both 101 statuses mean playback is still going: the poll stays on and
                        ' every button but STOP stays disabled until "OK PU RDY 1" arrives.
                        Case "CMD_ERR PU Not_RDY 101" ' Fine play
                            Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                            BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                            BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                            BT_RiproduzioneLANRODEX_Stop.Enabled = False
                            BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                            BT_LANRODEX_PLAY.Enabled = False
                            BT_LANRODEX_REC.Enabled = False
                            BT_LANRODEX_STOP.Enabled = True
                            BT_LANRODEX_ELIMINA.Enabled = False
                            BT_LANRODEX_PLAY_DA_A.Enabled = False
                            LANRODEX_REC = False
                        Case "OK PU RDY 101" ' Fine play
                            Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                            BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                            BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                            BT_RiproduzioneLANRODEX_Stop.Enabled = False
                            BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                            BT_LANRODEX_PLAY.Enabled = False
                            BT_LANRODEX_REC.Enabled = False
                            BT_LANRODEX_STOP.Enabled = True
                            BT_LANRODEX_ELIMINA.Enabled = False
                            BT_LANRODEX_PLAY_DA_A.Enabled = False
                            LANRODEX_REC = False
                        Case "OK PU RDY 1" ' Fine play
                            Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                            BT_RiproduzioneLANRODEX_Elimina.Enabled = True
                            BT_RiproduzioneLANRODEX_Controllo.Enabled = True
                            BT_RiproduzioneLANRODEX_Stop.Enabled = False
                            BT_RiproduzioneLANRODEX_Riproduci.Enabled = True
                            BT_LANRODEX_PLAY.Enabled = True
                            BT_LANRODEX_REC.Enabled = True
                            BT_LANRODEX_STOP.Enabled = True
                            BT_LANRODEX_ELIMINA.Enabled = True
                            BT_LANRODEX_PLAY_DA_A.Enabled = True
                            LANRODEX_REC = False
                    End Select

                End If
            Case "P" ' Play
                If Mid$(rx_seriale, 1, 11) = "Status---> " Then 'Status acquisizione Loc
                    Buffer = Mid$(rx_seriale, 12)
                    Buffer = Buffer.Trim
                    Select Case Buffer
                        ' "P" is sent by the STOP button. The OK and the CMD_ERR ready status end
                        ' the stop in the same way: function cleared, polling on, and every button
                        ' except the playback Stop enabled.
                        Case "OK PU RDY 1" ' Risposta true del reset completo senza nessuna  traccia registrata   dopo il reset del player
                            Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                            LANRODEX_Funzione = ""
                            BT_RiproduzioneLANRODEX_Elimina.Enabled = True
                            BT_RiproduzioneLANRODEX_Controllo.Enabled = True
                            BT_RiproduzioneLANRODEX_Stop.Enabled = False
                            BT_RiproduzioneLANRODEX_Riproduci.Enabled = True
                            BT_LANRODEX_PLAY.Enabled = True
                            BT_LANRODEX_REC.Enabled = True
                            BT_LANRODEX_STOP.Enabled = True
                            BT_LANRODEX_ELIMINA.Enabled = True
                            BT_LANRODEX_PLAY_DA_A.Enabled = True
                            LANRODEX_REC = False
                        Case "CMD_ERR PU RDY 1" ' Risposta true del reset completo senza nessuna  traccia registrata   dopo il reset del player
                            Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                            LANRODEX_Funzione = ""
                            BT_RiproduzioneLANRODEX_Elimina.Enabled = True
                            BT_RiproduzioneLANRODEX_Controllo.Enabled = True
                            BT_RiproduzioneLANRODEX_Stop.Enabled = False
                            BT_RiproduzioneLANRODEX_Riproduci.Enabled = True
                            BT_LANRODEX_PLAY.Enabled = True
                            BT_LANRODEX_REC.Enabled = True
                            BT_LANRODEX_STOP.Enabled = True
                            BT_LANRODEX_ELIMINA.Enabled = True
                            BT_LANRODEX_PLAY_DA_A.Enabled = True
                            LANRODEX_REC = False
                    End Select

                End If
            Case "R" ' Registrazione
                If Mid$(rx_seriale, 1, 11) = "Status---> " Then 'Status acquisizione Loc
                    Buffer = Mid$(rx_seriale, 12)
                    Buffer = Buffer.Trim
                    Select Case Buffer
                        Case "OK PU Not_RDY 1000" 'Risposta Spipple ok per la registrazione
                            ' This branch does not clear LANRODEX_Funzione itself; the call is the
                            ' only action taken on the reply.
                            Riproduci_Tracce_Lista()
                    End Select
                End If
            ' In the chain that ends here, ">" gets startAddr and sends the end address. Then "<"
            ' gets endAddr and sends "e", "e" gets ready and sends "r", and here 1001 starts the
            ' track. The later "OK PU RDY 1" with LANRODEX_REC set ends it and calls Tracce_REC again.
            Case "r" 'Registrazione conferma 
                If Mid$(rx_seriale, 1, 11) = "Status---> " Then 'Status acquisizione Loc
                    Buffer = Mid$(rx_seriale, 12)
                    Buffer = Buffer.Trim
                    Select Case Buffer
                        Case "OK PU RDY 1001" 'Risposta ok per registrare canzone
                            ' Rec_Pausa and Timer_Rec are set before REC_Tracce_Lista runs.
                            ' LANRODEX_REC is then raised so that the status block stops
                            ' re-enabling buttons and the case below knows the next ready status
                            ' ends this track.
                            Rec_Pausa = False
                            Timer_Rec.Enabled = True
                            REC_Tracce_Lista()
                            LANRODEX_REC = True
                            StatusBar_LANRODEX.Text = LANRODEX_STATO_REC
                            BT_LANRODEX_PLAY.Enabled = False
                            BT_LANRODEX_REC.Enabled = False
                            BT_LANRODEX_STOP.Enabled = True
                            BT_LANRODEX_ELIMINA.Enabled = False
                            BT_LANRODEX_PLAY_DA_A.Enabled = False
                            BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                            BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                            BT_RiproduzioneLANRODEX_Stop.Enabled = False
                            BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                        Case "OK PU RDY 1" 'Risposta ok traccia registrata END Track
                            If LANRODEX_REC Then 'True finito di salvare il dato
                                ' The status block skipped this ready status because LANRODEX_REC
                                ' was True, so this is the only code that reacts to it.
                                ' Traccia_Stop runs while the flag is still set, then both timers
                                ' stop and Tracce_REC, the routine the REC button also calls, runs
                                ' again.
                                Traccia_Stop()
                                LANRODEX_REC = False
                                Timer_StatoLANRODEX.Enabled = False
                                Timer_Rec.Enabled = False
                                Tracce_REC()
                            End If
                    End Select

                End If
            Case "W" ' Reset
                ' The match below needs 12 characters. Shorter lines leave LANRODEX_Funzione at "W" and
                ' wait for the next one.
                If rx_seriale.Length < 12 Then
                    Exit Sub
                End If
                ' The reset reply is a fixed 12-character string with no "Status---> " prefix.
                If Mid$(rx_seriale, 1, 12) = "100010000000" Then 'Risposta di Inizializzazione Loc
                    StatusBar_LANRODEX.Text = LANRODEX_STATO_INIZIALIZZA
                    ' Example with TENTATIVI at 2: the first reply makes it 1 and resends "W", and
                    ' the second makes it 0 and resends. The third resets it to 2 and enables the
                    ' buttons, so three init replies are needed.
                    If TENTATIVI > 0 Then
                        TENTATIVI = TENTATIVI - 1
                        Invio_Seriale("W", "W")
                    Else
                        TENTATIVI = 2
                        LANRODEX_Funzione = ""
                        Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                        BT_LANRODEX_PLAY.Enabled = True
                        BT_LANRODEX_REC.Enabled = True
                        BT_LANRODEX_STOP.Enabled = True
                        BT_LANRODEX_ELIMINA.Enabled = True
                        BT_LANRODEX_PLAY_DA_A.Enabled = True
                        BT_RiproduzioneLANRODEX_Elimina.Enabled = True
                        BT_RiproduzioneLANRODEX_Controllo.Enabled = True
                        BT_RiproduzioneLANRODEX_Stop.Enabled = False
                        BT_RiproduzioneLANRODEX_Riproduci.Enabled = True
                    End If
                End If
            Case "Z" 'Elimina conferma
                StatusBar_LANRODEX.Text = LANRODEX_STATO_ELIMINA
                If rx_seriale.Length > 22 Then
                    If Mid$(rx_seriale, 1, 22) = "Status---> OK PU RDY 1" Then 'Status acquisizione Loc LANRODEX17240
                        Timer_StatoLANRODEX.Enabled = True 'Interrogo lo stato
                        LANRODEX_Funzione = ""
                        ' Polling is switched on and then off again, because sending "W" with a
                        ' function stops the timer; the "W" branch then takes over the exchange.
                        Invio_Seriale("W", "W")
                    End If
                End If
            Case ">" 'avvio PlayDAA
                If rx_seriale.Length > 11 Then
                    ' "startAddr:" is 10 characters and the length test needs more than 11, so at
                    ' least two characters must follow the label.
                    If Mid$(rx_seriale, 1, 10) = "startAddr:" Then
                        StatusBar_LANRODEX.Text = LANRODEX_STATO_REC
                        LANRODEX_Funzione = ""
                        BT_LANRODEX_PLAY.Enabled = False
                        BT_LANRODEX_REC.Enabled = False
                        BT_LANRODEX_STOP.Enabled = True
                        BT_LANRODEX_ELIMINA.Enabled = False
                        BT_LANRODEX_PLAY_DA_A.Enabled = False
                        BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                        BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                        BT_RiproduzioneLANRODEX_Stop.Enabled = False
                        BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                        Timer_StatoLANRODEX.Enabled = False
                        ' Sends LANRODEX_REC_A after "<", as "<" plus TXT_A does for playback. The
                        ' endAddr reply is then handled in the "<" branch.
                        Invio_Seriale("<" & LANRODEX_REC_A, "<")
                    End If
                End If
            Case "<" 'fine PlayDAA
                If rx_seriale.Length > 9 Then
                    ' "endAddr:" is 8 characters; the length test needs more than 9, so at least
                    ' two characters follow it.
                    If Mid$(rx_seriale, 1, 8) = "endAddr:" Then
                        Timer_StatoLANRODEX.Enabled = False
                        Invio_Seriale("e", "e")
                    End If
                End If
            ' ">y" is recorded by the PLAY_DA_A button with TXT_DA as the start. Unlike ">", this
            ' branch does not clear the function first; the send below replaces it with "<y".
            Case ">y" 'avvio PlayDAA
                If rx_seriale.Length > 11 Then
                    If Mid$(rx_seriale, 1, 10) = "startAddr:" Then
                        StatusBar_LANRODEX.Text = LANRODEX_STATO_PLAY
                        BT_LANRODEX_PLAY.Enabled = False
                        BT_LANRODEX_REC.Enabled = False
                        BT_LANRODEX_STOP.Enabled = True
                        BT_LANRODEX_ELIMINA.Enabled = False
                        BT_LANRODEX_PLAY_DA_A.Enabled = False
                        BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                        BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                        BT_RiproduzioneLANRODEX_Stop.Enabled = False
                        BT_RiproduzioneLANRODEX_Riproduci.Enabled = False
                        Timer_StatoLANRODEX.Enabled = False
                        ' TXT_A is read when the reply arrives, not when the button was pressed,
                        ' so an edit in between changes the end address that is sent.
                        Invio_Seriale("<" + TXT_A.Text, "<y")
                    End If
                End If
            Case "<y" 'fine PlayDAA
                If rx_seriale.Length > 9 Then
                    If Mid$(rx_seriale, 1, 8) = "endAddr:" Then
                        Timer_StatoLANRODEX.Enabled = False
                        ' Sending "y" hands the exchange to the "y" branch, which watches the
                        ' status replies until playback ends.
                        Invio_Seriale("y", "y")
                    End If
                End If
        End Select
    End Sub
#End Region
#Region "Invio Seriale"
    Private Sub BT_TipoLANRODEX_Click(sender As System.Object, e As System.EventArgs) Handles BT_TipoLANRODEX.Click
        ' The reply is read in the "I" branch, which takes the model code and selects the matching
        ' combo entry.
        Invio_Seriale("I", "I")
    End Sub
    ''' <summary>
    ''' dato is written exactly as given, with no terminator added; Funzione is the name under which
    ''' Controlla_Dato_Seriale will read the replies.
    ''' </summary>
    Private Sub Invio_Seriale(ByVal dato As String, ByVal Funzione As String)
        On Error GoTo Fine
        ' When the port is closed or the write fails, LANRODEX_Funzione and polling stay unchanged. A
        ' command with a function stops status polling so that "S" replies cannot mix with the awaited
        ' reply. A send with an empty function (the poll itself) leaves LANRODEX_Funzione as it was and
        ' keeps polling on.
        If SerialPort1.IsOpen Then
            SerialPort1.Write(dato)
            If Funzione <> "" Then 'Comunica al flusso di ricezione la funzione da controllare altrimenti è l aricezione di un dato generico nella mainfunction
                LANRODEX_Funzione = Funzione
                Timer_StatoLANRODEX.Enabled = False
            Else
                Timer_StatoLANRODEX.Enabled = True
            End If
        End If
Fine:
    End Sub
    Private Sub Timer_StatoLANRODEX_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_StatoLANRODEX.Tick
        ' The poll passes no function, so its replies are read under whatever command is still
        ' pending. When LANRODEX_Funzione is empty, only the status block reads them.
        Invio_Seriale("S", "")
    End Sub

#End Region

    Private Sub TXT_LOG_TextChanged(sender As System.Object, e As System.EventArgs) Handles TXT_LOG.TextChanged
        ' Past 32000 characters the log is emptied. Emptying it raises TextChanged again, but the
        ' length is then 0, so it goes no further.
        If TXT_LOG.TextLength > 32000 Then TXT_LOG.Text = ""
    End Sub

    Private Sub BT_LANRODEX_REC_Click(sender As System.Object, e As System.EventArgs) Handles BT_LANRODEX_REC.Click
        Dim LOC_REC As Integer = 0
        ' Recording starts only if the total LOC count from Calcola_Loc_Totali fits
        ' LANRODEX_Num_LOC; equal counts pass, so 1480 needed with 1480 available goes ahead and
        ' 1481 shows the message.
        LOC_REC = Calcola_Loc_Totali()
        If LOC_REC > LANRODEX_Num_LOC Then
            MsgBox(LANRODEX_STATO_REC_DESC1, MsgBoxStyle.Information, "Errore...")
        Else
            ' The play counter, the start index and the REC flag are reset to zero and False
            ' before Tracce_REC runs.
            Traccia_Num_Play = 0
            LANRODEX_REC_DA = 0
            LANRODEX_REC = False
            Tracce_REC()
        End If
    End Sub

    Private Sub BT_LANRODEX_STOP_Click(sender As System.Object, e As System.EventArgs) Handles BT_LANRODEX_STOP.Click
        ' "P" is sent first so that the "P" branch waits for the ready status; then the playback
        ' Stop handler runs with the same sender and arguments.
        Invio_Seriale("P", "P")
        BT_RiproduzioneLANRODEX_Stop_Click(sender, e) 'Call the reset
    End Sub

    Private Sub BT_LANRODEX_PLAY_Click(sender As System.Object, e As System.EventArgs) Handles BT_LANRODEX_PLAY.Click
        ' The reply is read in the "Y" branch, which waits for "OK PU Not_RDY 100" before marking
        ' playback as started.
        Invio_Seriale("Y", "Y")
    End Sub

    Private Sub CMB_Tipo_ROSC_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CMB_Tipo_ROSC.SelectedIndexChanged
        ' A change in this combo runs the same code as a change in CMB_TipoLANRODEX.
        CMB_TipoLANRODEX_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub BT_LANRODEX_ELIMINA_Click(sender As System.Object, e As System.EventArgs) Handles BT_LANRODEX_ELIMINA.Click
        If MsgBox(FRM_MENU_MSGBOX_ELIMINA_DESC1, MsgBoxStyle.YesNo + MsgBoxStyle.Question, FRM_MENU_MSGBOX_ELIMINA_DESC2) = MsgBoxResult.Yes Then
            ' The delete command goes out only after a Yes; the reply is read in the "E" branch.
            Invio_Seriale("E", "E")
        End If
    End Sub

    Private Sub BT_LANRODEX_PLAY_DA_A_Click(sender As System.Object, e As System.EventArgs) Handles BT_LANRODEX_PLAY_DA_A.Click
        ' Set only when a field is empty or not numeric, and then the warning shows.
        Dim Valori_Errati As Boolean = False
        ' Both fields must be filled and pass IsNumeric. The start text is sent as typed, so "12"
        ' in TXT_DA writes ">12" and records ">y".
        If TXT_DA.Text.Length > 0 And TXT_A.Text.Length > 0 Then
            If IsNumeric(TXT_DA.Text) And IsNumeric(TXT_A.Text) Then
                Invio_Seriale(">" & TXT_DA.Text, ">y")
            Else
                Valori_Errati = True
            End If
        Else
            Valori_Errati = True
        End If
        If Valori_Errati Then
            MsgBox(FRM_MENU_MSGBOX_PLAYDAA_DESC1, MsgBoxStyle.Information, FRM_MENU_MSGBOX_PLAYDAA_DESC2)
        End If
    End Sub

    Private Sub ToolMenu_Info_Click(sender As System.Object, e As System.EventArgs) Handles ToolMenu_Info.Click
        ' The toolbar item and the menu item run the same handler body.
        MENU_Informazioni_Click(sender, e)
    End Sub

    Private Sub MENU_Informazioni_Click(sender As System.Object, e As System.EventArgs) Handles MENU_Informazioni.Click
        ' ShowDialog is modal, so the menu form waits until the About form closes.
        Dim ABOUT As Frm_About = New Frm_About
        ABOUT.ShowDialog()
    End Sub

    Private Sub MENU_File_Salva_Click(sender As System.Object, e As System.EventArgs) Handles MENU_File_Salva.Click
        ' With AddExtension set and DefaultExt "ini", a name typed without an extension gets
        ' ".ini" added.
        SaveFile.RestoreDirectory = True
        SaveFile.AddExtension = True
        SaveFile.FileName = ""
        SaveFile.DefaultExt = "ini"
        SaveFile.Filter = FRM_ABOUT_FILTRO & " (*.ini)|*.ini"
        SaveFile.FilterIndex = 1
        If SaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Saving is a file copy of PERCORSO_TRACCE, so only what that file already holds
            ' reaches the chosen path.
            FileCopy(PERCORSO_TRACCE, SaveFile.FileName)
        End If
    End Sub

    Private Sub MENU_File_Nuovo_Click(sender As System.Object, e As System.EventArgs) Handles MENU_File_Nuovo.Click
        If MsgBox(FRM_MENU_FILE_NUOVO_TESTO_CONFERMA, MsgBoxStyle.YesNo + MsgBoxStyle.Question, FRM_MENU_FILE_NUOVO_TESTO_NUOVO) = MsgBoxResult.Yes Then
            ' IO.File.Delete raises no error when the file does not exist. Carica_Lista_Tracce
            ' then reloads the list after the file is gone.
            IO.File.Delete(PERCORSO_TRACCE)
            Call Carica_Lista_Tracce()
        End If
    End Sub

    Private Sub MENU_File_Esci_Click(sender As System.Object, e As System.EventArgs) Handles MENU_File_Esci.Click
        ' Closing this form runs its closing events like any other close.
        Me.Close()
    End Sub

    Private Sub MENU_File_Apri_Click(sender As System.Object, e As System.EventArgs) Handles MENU_File_Apri.Click
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "ini"
        OpenFileDialog1.Filter = FRM_ABOUT_FILTRO & " (*.ini)|*.ini"
        OpenFileDialog1.FilterIndex = 1
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen file is copied onto PERCORSO_TRACCE and the list is reloaded from it, so
            ' later saves and recordings work on the opened copy.
            FileCopy(OpenFileDialog1.FileName, PERCORSO_TRACCE)
            Call Carica_Lista_Tracce()
        End If
    End Sub
End Class
