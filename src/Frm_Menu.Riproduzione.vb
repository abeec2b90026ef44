' Plays the checked rows of LIST_RiproduzioneLANRODEX one after another through the MCI device
' alias FileAudio, and drives recording of those tracks onto locations sent over the serial port.
' The caption of the play button doubles as the play/pause state. Riproduci_Tracce_Lista locks the
' form and starts Timer_Play. Each Timer_Play tick polls the MCI mode and adds elapsed time to the
' status bar. Each time a track stops, the tick opens the next checked file, until the list is
' exhausted and the controls are unlocked. Timer_Rec_Tick replays the track whose checked ordinal
' equals Traccia_Num_Play, while Tracce_REC advances that counter, computes and sends the track's
' start location and runs the final stop; all steps share state through Variabili fields such as
' Traccia_Selezionata, Traccia_Num_Play and the running time totals.
Imports System.IO

Partial Public Class Frm_Menu

    ''' <summary>
    ''' Uses the caption of BT_RiproduzioneLANRODEX_Riproduci as the state: the play caption starts
    ''' a new run of the checked list, and the pause caption pauses the open track. When a track is
    ''' already selected (Traccia_Selezionata True), the play case does nothing, so the run
    ''' continues only through the timer.
    ''' </summary>
    Private Sub Riproduci_Tracce_Lista()
        Select Case BT_RiproduzioneLANRODEX_Riproduci.Text
            Case Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI
                If Variabili.Traccia_Selezionata = False Then
                    ' The volume bar is inverted: Value at Maximum means 0 %. With a Maximum of
                    ' 1000 the label becomes (1000 - 1000) / (1000 / 100) = 0 and shows "0%".
                    Me.Scroll_Volume.Value = Me.Scroll_Volume.Maximum
                    Me.LBL_Volume.Text = ((Me.Scroll_Volume.Maximum - Me.Scroll_Volume.Value) / (Me.Scroll_Volume.Maximum / 100)) & "%"
                    ' The message editor stays locked for the whole run; the end-of-list block in
                    ' Timer_Play_Tick unlocks it again.
                    BT_Messaggi_Play.Enabled = False
                    BT_Messaggi_Stop.Enabled = False
                    BT_Messaggi_Sfoglia.Enabled = False
                    BT_Messaggi_Azzera.Enabled = False
                    CHK_Messaggi_Automatico.Enabled = False
                    TXT_Messaggi_Da.Enabled = False
                    TXT_Messaggi_A.Enabled = False
                    TXT_Messaggi_Descrizione.Enabled = False
                    TXT_Messaggi_Percorso.Enabled = False
                    CMB_Messaggi_Numero.Enabled = False
                    StatusBar_Traccia.Text = ""
                    ' Resetting the counters to zero makes the first Timer_Play tick search from
                    ' the top of the list. That tick sees no selected track, takes the stopped
                    ' branch and opens the first checked file that exists.
                    Variabili.Tracce_Tempo_Play = "00:00:00"
                    Variabili.Tracce_Tempo = "00:00:00"
                    Variabili.Traccia_Num_Play = 0
                    LIST_RiproduzioneLANRODEX.Enabled = False
                    ' From here Timer_Play drives the run; this method opens no file itself.
                    Timer_Play.Enabled = True
                    ' While LANRODEX_REC is set, the caption is not switched to pause, so a second
                    ' click goes through the play case again.
                    If Variabili.LANRODEX_REC = False Then
                        BT_RiproduzioneLANRODEX_Stop.Enabled = True
                        BT_RiproduzioneLANRODEX_Riproduci.Text = Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_PAUSA
                        BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                        BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                    End If
                    Azzera_Form()
                    BT_LANRODEX_REC.Enabled = False
                    BT_LANRODEX_PLAY.Enabled = False
                    BT_LANRODEX_STOP.Enabled = False
                    BT_LANRODEX_ELIMINA.Enabled = False
                    BT_LANRODEX_PLAY_DA_A.Enabled = False
                    mciSendString("play FileAudio", "", 0, 0)
                End If
            ' Pausing makes MCI report "paused", on which both timer handlers return at once, so
            ' the elapsed time stops growing.
            Case Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_PAUSA
                mciSendString("pause FileAudio", "", 0, 0)
                BT_RiproduzioneLANRODEX_Riproduci.Text = Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI
        End Select
    End Sub
    ''' <summary>
    ''' Recording variant of Riproduci_Tracce_Lista: it first checks that the tracks fit in the
    ''' available locations, and it starts no timer of its own.
    ''' </summary>
    Private Sub REC_Tracce_Lista()
        Dim Num_Locazioni_Totali As Integer = 0
        Select Case BT_RiproduzioneLANRODEX_Riproduci.Text
            Case Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI
                If Variabili.Traccia_Selezionata = False Then
                    If Variabili.LANRODEX_REC Then
                        ' Without a pending recording the total stays 0, so the limit check below
                        ' passes for any non-negative LANRODEX_Num_LOC.
                        Num_Locazioni_Totali = Calcola_Loc_Totali()
                        ' Once the flag is cleared here, LANRODEX_REC is always False when tested
                        ' again further down, so that branch runs on every path that reaches it.
                        Variabili.LANRODEX_REC = False
                        Variabili.LANRODEX_Funzione = ""
                    Else
                        Num_Locazioni_Totali = 0
                    End If
                    If Num_Locazioni_Totali > Variabili.LANRODEX_Num_LOC Then
                        ' Exits before any control is disabled, so a refused recording leaves the
                        ' controls as they were, although LANRODEX_REC has already been cleared.
                        MsgBox(Lingua_Sistema.LANRODEX_STATO_REC_DESC1, MsgBoxStyle.Information, "Errore...")
                        Exit Sub
                    End If
                    Me.Scroll_Volume.Value = Me.Scroll_Volume.Maximum
                    Me.LBL_Volume.Text = ((Me.Scroll_Volume.Maximum - Me.Scroll_Volume.Value) / (Me.Scroll_Volume.Maximum / 100)) & "%"
                    BT_Messaggi_Play.Enabled = False
                    BT_Messaggi_Stop.Enabled = False
                    BT_Messaggi_Sfoglia.Enabled = False
                    BT_Messaggi_Azzera.Enabled = False
                    CHK_Messaggi_Automatico.Enabled = False
                    TXT_Messaggi_Da.Enabled = False
                    TXT_Messaggi_A.Enabled = False
                    TXT_Messaggi_Descrizione.Enabled = False
                    TXT_Messaggi_Percorso.Enabled = False
                    CMB_Messaggi_Numero.Enabled = False
                    LIST_RiproduzioneLANRODEX.Enabled = False
                    If Variabili.LANRODEX_REC = False Then
                        BT_RiproduzioneLANRODEX_Stop.Enabled = True
                        BT_RiproduzioneLANRODEX_Riproduci.Text = Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_PAUSA
                        BT_LANRODEX_REC.Enabled = False
                        BT_LANRODEX_PLAY.Enabled = False
                        BT_LANRODEX_STOP.Enabled = False
                        BT_LANRODEX_ELIMINA.Enabled = False
                        BT_LANRODEX_PLAY_DA_A.Enabled = False
                        BT_RiproduzioneLANRODEX_Elimina.Enabled = False
                        BT_RiproduzioneLANRODEX_Controllo.Enabled = False
                    End If
                    Azzera_Form()
                    mciSendString("play FileAudio", "", 0, 0)
                End If
            Case Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_PAUSA
                mciSendString("pause FileAudio", "", 0, 0)
                BT_RiproduzioneLANRODEX_Riproduci.Text = Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI
        End Select
    End Sub

    ''' <summary>
    ''' The click always takes the playback path; REC_Tracce_Lista is not called from this handler.
    ''' </summary>
    Private Sub BT_RiproduzioneLANRODEX_Riproduci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_RiproduzioneLANRODEX_Riproduci.Click
        Riproduci_Tracce_Lista()
    End Sub

    ''' <summary>
    ''' Polls the MCI device on every tick and acts on its mode: playing updates the elapsed time,
    ''' paused does nothing, and stopped opens the next checked track or ends the run.
    ''' </summary>
    Private Sub Timer_Play_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Play.Tick
        Dim Tempo_Attuale As Date
        Dim Durata_Traccia As Date
        Dim Data_Tempo As Date
        Dim TS As TimeSpan
        ' Modalità and Volume start as 128-space buffers that Info_Traccia overwrites. Modalità
        ' must end up exactly "playing", "paused" or "stopped" to match a case below; otherwise
        ' the tick does nothing.
        Dim Modalità As String = Space(128)
        Dim Num_Sec As Long
        Dim Num_Parte As Integer
        Dim Tempo_Traccia As String
        Dim Volume_Traccia As String
        Dim Volume As String = Space(128)
        Tempo_Traccia = ""
        Dim I As Integer
        I = 0
        If Variabili.Traccia_Selezionata Then
            Info_Traccia(Tempo_Attuale, Durata_Traccia, Modalità, Volume)
            ' A finished track is closed so that the alias FileAudio can be opened again on the
            ' next file in the stopped branch.
            If Modalità = "stopped" Then
                mciSendString("close FileAudio", "", 0, 0)
            End If
        Else
            ' With no track selected the tick behaves as if a track had just ended, which is how a
            ' run starts.
            Modalità = "stopped"
        End If

        Select Case Modalità
            Case "playing"
                ' Elapsed time grows by the difference between this tick's position and the last
                ' one. A negative difference means the position went back, as when a new track
                ' starts. For example, last 00:03:10 and now 00:00:02 is negative, so the last
                ' position is reset to 00:00:00 and 2 seconds are counted.
                If DateDiff(DateInterval.Second, Variabili.Tracce_Tempo_Play_Ultimo, Tempo_Attuale) < 0 Then
                    Variabili.Tracce_Tempo_Play_Ultimo = "00:00:00"
                    Num_Sec = DateDiff(DateInterval.Second, Variabili.Tracce_Tempo_Play_Ultimo, Tempo_Attuale)
                Else
                    Num_Sec = DateDiff(DateInterval.Second, Variabili.Tracce_Tempo_Play_Ultimo, Tempo_Attuale)
                End If
                Variabili.Tracce_Tempo_Play_Ultimo = Tempo_Attuale
                ' The seconds are rebuilt as an "h:m:s" string so they can be converted to a Date
                ' and then to a TimeSpan. CInt rounds rather than truncating: for a 1-second step,
                ' 1 / 3600 and 1 / 60 both round to 0, giving "0:0:1" and adding one second.
                Num_Parte = CInt(Num_Sec / 3600)
                Tempo_Traccia = Num_Parte & ":"
                Num_Sec = Num_Sec - (Num_Parte * 3600)
                Num_Parte = CInt(Num_Sec / 60)
                Tempo_Traccia &= Num_Parte & ":"
                Num_Sec = Num_Sec - (Num_Parte * 60)
                Tempo_Traccia &= Num_Sec
                Data_Tempo = Tempo_Traccia
                TS = New TimeSpan(0, Data_Tempo.Hour, Data_Tempo.Minute, Data_Tempo.Second)
                Variabili.Tracce_Tempo_Play = Variabili.Tracce_Tempo_Play.Add(TS)
                ' Traccia_Num_Play is the list position (index + 1) of the open row, while
                ' Num_Tracce_Play is the number of checked rows whose file exists.
                StatusBar_Traccia.Text = Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI_DESC1 & " " & Variabili.Traccia_Num_Play & "/" & Variabili.Num_Tracce_Play & " " & Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI_DESC2 & " (" & Variabili.Tracce_Tempo_Play & "/" & Variabili.Tracce_Tempo & ")"
            Case "paused"
                Exit Sub
            Case "stopped"
                ' Only checked rows are counted. A row whose file exists adds its duration column
                ' to the total and turns light green; a missing file turns the row orange and is
                ' left out. Unchecked rows keep their colour.
                Variabili.Num_Tracce_Play = 0
                Variabili.Tracce_Tempo = "00:00:00"
                For I = 0 To LIST_RiproduzioneLANRODEX.Items.Count - 1
                    If LIST_RiproduzioneLANRODEX.Items(I).Checked Then
                        If System.IO.File.Exists(LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(2).Text) Then
                            Variabili.Num_Tracce_Play = Variabili.Num_Tracce_Play + 1
                            Data_Tempo = LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(3).Text
                            TS = New TimeSpan(0, Data_Tempo.Hour, Data_Tempo.Minute, Data_Tempo.Second)
                            Variabili.Tracce_Tempo = Variabili.Tracce_Tempo.Add(TS)
                            LIST_RiproduzioneLANRODEX.Items.Item(I).BackColor = Color.LightGreen
                        Else
                            LIST_RiproduzioneLANRODEX.Items.Item(I).BackColor = Color.Orange
                        End If
                    End If
                Next
                ' The search starts at index Traccia_Num_Play, the row after the one last started,
                ' since the counter holds that row's index + 1. The counter is advanced even for a
                ' missing file, so such a row is skipped and the search goes on.
                For I = 0 To LIST_RiproduzioneLANRODEX.Items.Count - 1
                    If I >= Variabili.Traccia_Num_Play Then
                        If LIST_RiproduzioneLANRODEX.Items(I).Checked Then
                            Variabili.Traccia_Num_Play = I + 1
                            If System.IO.File.Exists(LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(2).Text) Then
                                ' The path is wrapped in double quotes so the MCI open command
                                ' accepts paths containing spaces.
                                Traccia = """" & LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(2).Text & """"
                                Info_Traccia(Traccia, Durata_Traccia)
                                ' The volume column holds text such as "75%": the last character
                                ' is dropped and the percentage is scaled to the bar. With a
                                ' Maximum of 1000 this gives 750 for MCI, and the inverted bar is
                                ' set to 1000 - 750 = 250.
                                Volume_Traccia = Me.Scroll_Volume.Maximum / 100 * CDbl(Mid(LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(7).Text, 1, LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(7).Text.Length - 1))
                                mciSendString("open " & Traccia & " alias FileAudio", "", 0, 0)
                                mciSendString("setaudio FileAudio volume to " & Volume_Traccia, "", 0, 0)
                                Me.Scroll_Volume.Value = CInt(Me.Scroll_Volume.Maximum - CDbl(Volume_Traccia))
                                Me.LBL_Volume.Text = LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(7).Text
                                mciSendString("play FileAudio", "", 0, 0)
                                Variabili.Traccia_Selezionata = True
                                Variabili.Test_Play = True
                                Timer_Info.Enabled = True
                                Exit For
                            End If
                        End If
                    End If
                Next
                If I >= Variabili.Traccia_Num_Play Then
                    Variabili.Test_Play = False
                    Variabili.LANRODEX_REC = False
                    Variabili.LANRODEX_Funzione = ""
                    BT_RiproduzioneLANRODEX_Elimina.Enabled = True
                    BT_RiproduzioneLANRODEX_Controllo.Enabled = True
                    If SerialPort1.IsOpen Then
                        BT_LANRODEX_REC.Enabled = True
                        BT_LANRODEX_PLAY.Enabled = True
                        BT_LANRODEX_STOP.Enabled = True
                        BT_LANRODEX_ELIMINA.Enabled = True
                        BT_LANRODEX_PLAY_DA_A.Enabled = True
                        Invio_Seriale("P", "P")
                    End If
                End If
                ' The same end-of-list condition: stops the track, disables Timer_Play and
                ' restores the counters and most controls that Riproduci_Tracce_Lista changed. The
                ' volume bar is left at 0 %.
                If I > LIST_RiproduzioneLANRODEX.Items.Count - 1 Then
                    Traccia_Stop()
                    Timer_Play.Enabled = False
                    BT_Messaggi_Sfoglia.Enabled = True
                    LIST_RiproduzioneLANRODEX.Enabled = True
                    BT_RiproduzioneLANRODEX_Stop.Enabled = False
                    BT_RiproduzioneLANRODEX_Riproduci.Text = Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI
                    BT_RiproduzioneLANRODEX_Controllo.Enabled = True
                    BT_RiproduzioneLANRODEX_Elimina.Enabled = True
                    Variabili.Tracce_Tempo_Play = "00:00:00"
                    Variabili.Tracce_Tempo = "00:00:00"
                    Variabili.Traccia_Num_Play = 0
                    StatusBar_Traccia.Text = ""
                    Me.Scroll_Volume.Value = Me.Scroll_Volume.Maximum
                    Me.LBL_Volume.Text = ((Me.Scroll_Volume.Maximum - Me.Scroll_Volume.Value) / (Me.Scroll_Volume.Maximum / 100)) & "%"
                    BT_Messaggi_Play.Enabled = False
                    BT_Messaggi_Stop.Enabled = False
                    BT_Messaggi_Sfoglia.Enabled = True
                    BT_Messaggi_Azzera.Enabled = True
                    BT_Messaggi_Aggiungi.Enabled = False
                    CHK_Messaggi_Automatico.Enabled = True
                    TXT_Messaggi_Da.Enabled = True
                    TXT_Messaggi_A.Enabled = True
                    TXT_Messaggi_Descrizione.Enabled = True
                    TXT_Messaggi_Percorso.Enabled = True
                    CMB_Messaggi_Numero.Enabled = True
                    TXT_Messaggi_Descrizione.Text = ""
                    TXT_Messaggi_Percorso.Text = ""
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Recording counterpart of Timer_Play_Tick, with the same mode polling and time keeping. It
    ''' never advances the track counter or ends the run; Tracce_REC does both.
    ''' </summary>
    Private Sub Timer_Rec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Rec.Tick
        Dim Tempo_Attuale As Date
        Dim Durata_Traccia As Date
        Dim Data_Tempo As Date
        Dim TS As TimeSpan
        Dim Modalità As String = Space(128)
        Dim Num_Sec As Long
        Dim Num_Parte As Integer
        Dim Tempo_Traccia As String
        Dim Volume_Traccia As String
        Dim Volume As String = Space(128)
        Tempo_Traccia = ""
        Dim I, Num_Traccia_REC As Integer
        I = 0
        Num_Traccia_REC = 0

        If Variabili.Traccia_Selezionata Then
            Info_Traccia(Tempo_Attuale, Durata_Traccia, Modalità, Volume)
            If Modalità = "stopped" Then
                mciSendString("close FileAudio", "", 0, 0)
            End If
        Else
            Modalità = "stopped"
        End If

        Select Case Modalità
            Case "playing"
                ' While a track plays, Timer_StatoLANRODEX is switched on at every tick.
                Timer_StatoLANRODEX.Enabled = True
                If DateDiff(DateInterval.Second, Variabili.Tracce_Tempo_Play_Ultimo, Tempo_Attuale) < 0 Then
                    Variabili.Tracce_Tempo_Play_Ultimo = "00:00:00"
                    Num_Sec = DateDiff(DateInterval.Second, Variabili.Tracce_Tempo_Play_Ultimo, Tempo_Attuale)
                Else
                    Num_Sec = DateDiff(DateInterval.Second, Variabili.Tracce_Tempo_Play_Ultimo, Tempo_Attuale)
                End If
                Variabili.Tracce_Tempo_Play_Ultimo = Tempo_Attuale
                Num_Parte = CInt(Num_Sec / 3600)
                Tempo_Traccia = Num_Parte & ":"
                Num_Sec = Num_Sec - (Num_Parte * 3600)
                Num_Parte = CInt(Num_Sec / 60)
                Tempo_Traccia &= Num_Parte & ":"
                Num_Sec = Num_Sec - (Num_Parte * 60)
                Tempo_Traccia &= Num_Sec
                Data_Tempo = Tempo_Traccia
                TS = New TimeSpan(0, Data_Tempo.Hour, Data_Tempo.Minute, Data_Tempo.Second)
                Variabili.Tracce_Tempo_Play = Variabili.Tracce_Tempo_Play.Add(TS)
                StatusBar_Traccia.Text = Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI_DESC1 & " " & Variabili.Traccia_Num_Play & "/" & Variabili.Num_Tracce_Play & " " & Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI_DESC2 & " (" & Variabili.Tracce_Tempo_Play & "/" & Variabili.Tracce_Tempo & ")"
                ' This handler only ever sets Rec_Pausa; while it stays True, the stopped branch
                ' starts no track.
                Variabili.Rec_Pausa = True
            Case "paused"
                Exit Sub
            Case "stopped"
                ' Same totals and row colouring as in Timer_Play_Tick.
                Variabili.Num_Tracce_Play = 0
                Variabili.Tracce_Tempo = "00:00:00"
                For I = 0 To LIST_RiproduzioneLANRODEX.Items.Count - 1
                    If LIST_RiproduzioneLANRODEX.Items(I).Checked Then
                        If System.IO.File.Exists(LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(2).Text) Then
                            Variabili.Num_Tracce_Play = Variabili.Num_Tracce_Play + 1
                            Data_Tempo = LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(3).Text
                            TS = New TimeSpan(0, Data_Tempo.Hour, Data_Tempo.Minute, Data_Tempo.Second)
                            Variabili.Tracce_Tempo = Variabili.Tracce_Tempo.Add(TS)
                            LIST_RiproduzioneLANRODEX.Items.Item(I).BackColor = Color.LightGreen
                        Else
                            LIST_RiproduzioneLANRODEX.Items.Item(I).BackColor = Color.Orange
                        End If
                    End If
                Next
                If Variabili.Rec_Pausa = False Then
                    ' Unlike Timer_Play_Tick, the row is picked by its ordinal among checked rows,
                    ' whatever its list index: with Traccia_Num_Play = 2 the second checked row is
                    ' played. With Traccia_Num_Play at 0 no ordinal matches and nothing starts; a
                    ' missing file also starts nothing, and the counter is not advanced here.
                    For I = 0 To LIST_RiproduzioneLANRODEX.Items.Count - 1
                        If LIST_RiproduzioneLANRODEX.Items(I).Checked Then
                            Num_Traccia_REC = Num_Traccia_REC + 1
                            If Num_Traccia_REC = Variabili.Traccia_Num_Play Then
                                If System.IO.File.Exists(LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(2).Text) Then
                                    Traccia = """" & LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(2).Text & """"
                                    Info_Traccia(Traccia, Durata_Traccia)
                                    Volume_Traccia = Me.Scroll_Volume.Maximum / 100 * CDbl(Mid(LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(7).Text, 1, LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(7).Text.Length - 1))
                                    mciSendString("open " & Traccia & " alias FileAudio", "", 0, 0)
                                    mciSendString("setaudio FileAudio volume to " & Volume_Traccia, "", 0, 0)
                                    Me.Scroll_Volume.Value = CInt(Me.Scroll_Volume.Maximum - CDbl(Volume_Traccia))
                                    Me.LBL_Volume.Text = LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(7).Text
                                    mciSendString("play FileAudio", "", 0, 0)
                                    Variabili.Traccia_Selezionata = True
                                    Variabili.Test_Play = True
                                    Timer_Info.Enabled = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Moves recording to the next checked track: it takes the first checked row whose ordinal
    ''' exceeds Traccia_Num_Play and raises the counter to that ordinal. It then works out the row's
    ''' start and end locations, shows them and sends the start to the device. If there is no such
    ''' row, it ends the recording run.
    ''' </summary>
    Private Sub Tracce_REC()
        Dim I, Num_Traccia, Num_Loc_Traccia, Num_Loc_DA, Num_Loc_A, Num_Traccia_REC As Integer
        Dim Traccia_Audio As String
        Dim Durata As Date
        Dim Automatico As Boolean
        Num_Traccia_REC = 0
        I = 0
        For I = 0 To LIST_RiproduzioneLANRODEX.Items.Count - 1
            If LIST_RiproduzioneLANRODEX.Items(I).Checked Then
                Num_Traccia_REC = Num_Traccia_REC + 1
                ' Ordinals rise by one, so the first row passing this test has ordinal
                ' Traccia_Num_Play + 1. After the increment the counter equals that row's ordinal,
                ' which is what Timer_Rec_Tick looks for.
                If Num_Traccia_REC > Variabili.Traccia_Num_Play Then
                    Variabili.Traccia_Num_Play = Variabili.Traccia_Num_Play + 1
                    ' While LANRODEX_Funzione is "<" or ">", Exit For is never reached. Every remaining
                    ' checked track is then counted, and the loop runs to the end, which triggers
                    ' the stop block below.
                    If Not Variabili.LANRODEX_Funzione = "<" And Not Variabili.LANRODEX_Funzione = ">" Then
                        Num_Traccia = LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(0).Text
                        Traccia_Audio = """" & LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(2).Text & """"
                        Info_Traccia(Traccia_Audio, Durata)
                        ' Column 4 is converted to Boolean by Visual Basic's string rules, so it
                        ' must hold "True", "False" or a number; any other text throws
                        ' InvalidCastException.
                        Automatico = LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(4).Text
                        If Automatico Then
                            ' A start of 0 marks the first automatic track: setting the end to 15
                            ' makes that track start at 16.
                            If Variabili.LANRODEX_REC_DA = 0 Then
                                Variabili.LANRODEX_REC_DA = 16
                                Variabili.LANRODEX_REC_A = Variabili.LANRODEX_REC_DA - 1
                            End If
                            ' Automatic tracks are laid out back to back: each starts one after
                            ' the previous end and ends Calcola_Loc(Durata) further on. If the
                            ' first track needs 5 locations it gets 16 to 21, and the next one
                            ' starts at 22.
                            Num_Loc_Traccia = Calcola_Loc(Durata)
                            Variabili.LANRODEX_REC_DA = Variabili.LANRODEX_REC_A + 1
                            Variabili.LANRODEX_REC_A = Variabili.LANRODEX_REC_DA + Num_Loc_Traccia
                            ' The computed range is saved under section "Track_<number>" with keys
                            ' Da and A in the file at PERCORSO_TRACCE, and is also copied into
                            ' columns 5 and 6 of the row.
                            INI.FileINI.Write(Variabili.PERCORSO_TRACCE, "Track_" & Num_Traccia, "Da", Variabili.LANRODEX_REC_DA)
                            INI.FileINI.Write(Variabili.PERCORSO_TRACCE, "Track_" & Num_Traccia, "A", Variabili.LANRODEX_REC_A)
                            LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(5).Text = Variabili.LANRODEX_REC_DA
                            LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(6).Text = Variabili.LANRODEX_REC_A
                        Else
                            ' Manual tracks keep the range from their columns: end = start + (end
                            ' - start), so LANRODEX_REC_A ends up equal to the listed end.
                            Num_Loc_DA = LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(5).Text
                            Num_Loc_A = LIST_RiproduzioneLANRODEX.Items.Item(I).SubItems(6).Text
                            Num_Loc_Traccia = Num_Loc_A - Num_Loc_DA
                            Variabili.LANRODEX_REC_DA = Num_Loc_DA
                            Variabili.LANRODEX_REC_A = Variabili.LANRODEX_REC_DA + Num_Loc_Traccia
                        End If
                        TXT_DA.Text = Variabili.LANRODEX_REC_DA
                        TXT_A.Text = Variabili.LANRODEX_REC_A
                        ' Only the start location is sent. The end is kept in LANRODEX_REC_A and shown
                        ' in TXT_A.
                        Invio_Seriale(">" & Variabili.LANRODEX_REC_DA, ">")
                        Exit For
                    End If
                End If
            End If
        Next
        If I > LIST_RiproduzioneLANRODEX.Items.Count - 1 Then
            Traccia_Stop()
            Timer_Rec.Enabled = False
            BT_Messaggi_Sfoglia.Enabled = True
            LIST_RiproduzioneLANRODEX.Enabled = True
            BT_RiproduzioneLANRODEX_Riproduci.Text = Lingua_Sistema.FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI
            Variabili.Tracce_Tempo_Play = "00:00:00"
            Variabili.Tracce_Tempo = "00:00:00"
            Variabili.Traccia_Num_Play = 0
            StatusBar_Traccia.Text = ""
            BT_RiproduzioneLANRODEX_Elimina.Enabled = True
            BT_RiproduzioneLANRODEX_Controllo.Enabled = True
            BT_RiproduzioneLANRODEX_Stop.Enabled = False
            BT_RiproduzioneLANRODEX_Riproduci.Enabled = True
            If SerialPort1.IsOpen Then
                BT_LANRODEX_PLAY.Enabled = True
                BT_LANRODEX_REC.Enabled = True
                BT_LANRODEX_STOP.Enabled = True
                BT_LANRODEX_ELIMINA.Enabled = True
                BT_LANRODEX_PLAY_DA_A.Enabled = True
            End If
            ' Timer_StatoLANRODEX is switched back on here, as Timer_Rec_Tick also does while a
            ' track plays.
            Timer_StatoLANRODEX.Enabled = True
            BT_Messaggi_Play.Enabled = False
            BT_Messaggi_Stop.Enabled = False
            BT_Messaggi_Sfoglia.Enabled = True
            BT_Messaggi_Azzera.Enabled = True
            BT_Messaggi_Aggiungi.Enabled = False
            CHK_Messaggi_Automatico.Enabled = True
            TXT_Messaggi_Da.Enabled = True
            TXT_Messaggi_A.Enabled = True
            TXT_Messaggi_Descrizione.Enabled = True
            TXT_Messaggi_Percorso.Enabled = True
            CMB_Messaggi_Numero.Enabled = True
            TXT_Messaggi_Descrizione.Text = ""
            TXT_Messaggi_Percorso.Text = ""
        End If
    End Sub
End Class
