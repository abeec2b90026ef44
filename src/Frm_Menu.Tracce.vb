' Manages the list of audio tracks kept in the INI file at PERCORSO_TRACCE and previews tracks
' through MCI command strings. The INI holds a "Tracce" section whose "Numero" key is the highest
' track index, plus one "Track_n" section per track. Every MCI call uses the single alias
' FileAudio, so only one track can be open at a time. Browsing or picking a list row fills the
' editor; Play opens the alias and enables Timer_Info, which polls the status and calls
' Traccia_Stop once MCI reports "stopped". Aggiungi writes a Track_n section and rebuilds the list
' from the file.
Imports FenriLia.INI
Imports System
Imports System.IO.File
Imports System.Threading
Imports System.IO.Ports
Imports System.Runtime.InteropServices


Partial Public Class Frm_Menu

#Region "Form FR_MENU : Gestione Tracce"
    ''' <summary>
    ''' Rebuilds the list view from the INI file by scanning sections Track_1 to Track_Numero. A
    ''' section whose description, path or stored duration is empty is skipped, so deleted slots
    ''' leave gaps. The number in column 0 is therefore the section index, not the row position.
    ''' </summary>
    Private Sub Carica_Lista_Tracce()
        ' Dichiarazione Variabili Locali
        Dim Item As ListViewItem
        Dim Num_Tracce As Integer
        Dim n As Integer
        Dim Traccia_Audio As String
        Dim Traccia_Descrizione As String
        Dim Traccia_Durata As String
        Dim Traccia_Selezionata As Boolean
        Dim Traccia_Automatica As Boolean
        Dim Traccia_Da As String
        Dim Traccia_A As String
        Dim Traccia_Volume As String
        Dim Tempo As DateTime

        ' Inizializzazione Lista
        LIST_RiproduzioneLANRODEX.Items.Clear()

        ' Lette Numero Tracce
        Num_Tracce = FileINI.Read(PERCORSO_TRACCE, "Tracce", "Numero", "0")

        ' Carica Tracce
        For n = 1 To Num_Tracce
            ' Scanner Traccia
            Traccia_Audio = FileINI.Read(PERCORSO_TRACCE, "Track_" & n, "Percorso", "")
            Traccia_Descrizione = FileINI.Read(PERCORSO_TRACCE, "Track_" & n, "Descrizione", "")

            ' Description and path are checked first so that empty slots left by deletion cost no
            ' further reads.
            If Traccia_Descrizione.Length > 0 And Traccia_Audio.Length > 0 Then
                Traccia_Durata = FileINI.Read(PERCORSO_TRACCE, "Track_" & n, "Durata", "")
                ' A missing key defaults to unchecked, automatic and 50 percent volume.
                Traccia_Selezionata = FileINI.Read(PERCORSO_TRACCE, "Track_" & n, "Selezionato", False)
                Traccia_Automatica = FileINI.Read(PERCORSO_TRACCE, "Track_" & n, "Automatico", True)
                Traccia_Da = FileINI.Read(PERCORSO_TRACCE, "Track_" & n, "Da", "")
                Traccia_A = FileINI.Read(PERCORSO_TRACCE, "Track_" & n, "A", "")
                Traccia_Volume = FileINI.Read(PERCORSO_TRACCE, "Track_" & n, "Volume", 50)

                ' The stored duration is also required, because it is the fallback shown when the
                ' audio file is missing.
                If Traccia_Descrizione.Length > 0 And Traccia_Audio.Length > 0 And Traccia_Durata.Length > 0 Then
                    ' Aggiunta Elemento Lista
                    Item = Me.LIST_RiproduzioneLANRODEX.Items.Add(n)
                    Item.SubItems.Add(Traccia_Descrizione)
                    Item.SubItems.Add(Traccia_Audio)
                    ' Setting Checked raises ItemChecked, which rewrites Selezionato for every row
                    ' already added with the values just read.
                    Item.Checked = Traccia_Selezionata

                    ' Controllo esistenza Traccia
                    If System.IO.File.Exists(Traccia_Audio) Then
                        ' Ricava Informazioni Traccia
                        Info_Traccia("""" & Traccia_Audio & """", Tempo)
                        ' Info_Traccia opens and closes alias FileAudio to measure the file, so
                        ' this must not run while a preview is open on that alias.
                        Item.SubItems.Add(Tempo)
                        Item.BackColor = Color.LightGreen
                    Else
                        ' Carica Durata Letta da INI
                        Item.SubItems.Add(Traccia_Durata)
                        ' Orange marks a row whose audio file no longer exists; its duration comes
                        ' from the INI instead.
                        Item.BackColor = Color.Orange
                    End If

                    ' Columns 4 to 7 hold automatic flag, from, to and volume percent.
                    ' LIST_RiproduzioneLANRODEX_SelectedIndexChanged reads them back by these
                    ' positions.
                    Item.SubItems.Add(Traccia_Automatica)
                    Item.SubItems.Add(Traccia_Da)
                    Item.SubItems.Add(Traccia_A)
                    Item.SubItems.Add(Traccia_Volume & "%")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Polls the open preview while Timer_Info is enabled and updates the status bar and the
    ''' Play/Pause button label. The button text acts as the player state that
    ''' BT_Messaggi_Play_Click switches on.
    ''' </summary>
    Private Sub Timer_Info_Tick(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) Handles Timer_Info.Tick

        ' Any failure in one tick is skipped so that the next tick can try again.
        On Error Resume Next

        Dim Tempo_Traccia As DateTime
        Dim Tempo_Attuale As DateTime

        ' mciSendString writes its reply into a caller-supplied buffer, so each string is
        ' pre-filled with 128 spaces to match the length passed.
        Dim Modalità As String = Space(128)

        Dim Volume As String = Space(128)

        ' This is the class field set by BT_Messaggi_Play_Click and cleared by Traccia_Stop.
        If Traccia_Selezionata = True Then
            Info_Traccia(Tempo_Attuale, Tempo_Traccia, Modalità, Volume)
            Select Case Modalità
                Case "playing"
                    StatusBar_Info.Text = Tempo_Attuale & " / " & Tempo_Traccia & " (" & Modalità & ")"
                    BT_Messaggi_Play.Text = FRM_MENU_BT_MESSAGGI_PAUSA

                Case "paused"
                    StatusBar_Info.Text = Tempo_Attuale & " / " & Tempo_Traccia & " (" & Modalità & ")"
                    BT_Messaggi_Play.Text = FRM_MENU_BT_MESSAGGI_PLAY

                ' A stop request, or playback ending, both surface here as "stopped". The alias is
                ' closed and the form reset, and Traccia_Stop also turns this timer off.
                Case "stopped"
                    BT_Messaggi_Play.Text = FRM_MENU_BT_MESSAGGI_PLAY
                    mciSendString("close FileAudio", "", 0, 0)
                    Traccia_Stop()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reads mode, position, length and volume of the already open alias FileAudio. It converts the
    ''' two millisecond counts into h:m:s values that are implicitly converted to DateTime.
    ''' </summary>
    Private Sub Info_Traccia(ByRef Tempo_Attuale As DateTime, ByRef Tempo_Traccia As DateTime, _
                       ByRef Modalità As String, ByRef Volume As String)

        ' These are reply buffers, sized to the 128 passed to each mciSendString call.
        Dim Millisecondi As String = Space(128)
        Dim Secondi As Integer = 0
        Dim Minuti As Integer = 0
        Dim Orario As Integer = 0
        Dim Tempo As String = Space(128)

        ' If the alias is not open, the numeric replies are empty and the integer division fails.
        ' The jump then leaves both times unchanged.
        On Error GoTo Fine

        ' Modalità .... Stato Traccia Audio
        mciSendString("status FileAudio mode", Modalità, 128, 0)
        mciSendString("status FileAudio position", Tempo, 128, 0)
        mciSendString("Status FileAudio length", Millisecondi, 128, 0)
        mciSendString("status FileAudio volume", Volume, 128, 0)

        ' Pulizia Informazioni
        Modalità = Modalità.Trim()
        ' MCI pads replies with null characters, so both spaces and nulls are trimmed before the
        ' strings are compared or converted.
        Modalità = Modalità.Trim(vbNullChar)
        Millisecondi = Millisecondi.Trim()
        Millisecondi = Millisecondi.Trim(vbNullChar)
        Tempo = Tempo.Trim()
        Tempo = Tempo.Trim(vbNullChar)
        Volume = Volume.Trim()
        Volume = Volume.Trim(vbNullChar)

        ' Esegue Calcolo Secondi, Minuti, Ore Tempo Attuale
        Secondi = Tempo \ 1000 Mod 60
        ' "\" binds tighter than Mod. For example, a position of 125000 gives 125000\1000 = 125
        ' seconds; 125 Mod 60 = 5 s, 125\60 = 2 min, 2\60 = 0 h, which gives "0:2:5", or 00:02:05.
        Minuti = Tempo \ 1000 \ 60 Mod 60
        Orario = Tempo \ 1000 \ 60 \ 60 Mod 24

        ' Compone Ora Attuale
        Tempo_Attuale = Orario & ":" & Minuti & ":" & Secondi

        ' Esegue Calcolo Secondi, Minuti, Ore Tempo Traccia
        Secondi = Millisecondi \ 1000 Mod 60
        Minuti = Millisecondi \ 1000 \ 60 Mod 60
        Orario = Millisecondi \ 1000 \ 60 \ 60 Mod 24

        ' Compone Ora Traccia
        Tempo_Traccia = Orario & ":" & Minuti & ":" & Secondi

Fine:
    End Sub

    ''' <summary>
    ''' Measures a file's length without playing it by briefly opening it under the shared alias.
    ''' The caller must pass the path already wrapped in double quotes so that paths with spaces
    ''' form one MCI argument.
    ''' </summary>
    Private Sub Info_Traccia(ByVal Traccia_Audio As String, ByRef Tempo_Traccia As DateTime)
        Dim Millisecondi As String = Space(128)
        Dim Secondi As Integer = 0
        Dim Minuti As Integer = 0
        Dim Orario As Integer = 0

        ' If the file cannot be opened the reply is empty and the integer division fails. The jump
        ' then leaves Tempo_Traccia unchanged.
        On Error GoTo Fine

        ' Opening on an alias already held by a playing preview would conflict, which is why
        ' callers stop playback first.
        mciSendString("open " & Traccia_Audio & " alias FileAudio", "", 0, 0)
        mciSendString("Status FileAudio length", Millisecondi, 128, 0)
        mciSendString("close FileAudio", "", 0, 0)

        Millisecondi = Millisecondi.Trim()
        Millisecondi = Millisecondi.Trim(vbNullChar)

        ' Esegue Calcolo Secondi, Minuti, Ore Tempo Traccia
        Secondi = Millisecondi \ 1000 Mod 60
        ' The same conversion as the status overload applies: the length in milliseconds is split
        ' into seconds, minutes and hours, and hours wrap at 24.
        Minuti = Millisecondi \ 1000 \ 60 Mod 60
        Orario = Millisecondi \ 1000 \ 60 \ 60 Mod 24

        ' Compone Ora Traccia
        Tempo_Traccia = Orario & ":" & Minuti & ":" & Secondi
Fine:
    End Sub

#End Region

#Region "Form FR_MENU : Strumenti"
    Private Sub MENU_Strumenti_Impostazioni_Click(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) Handles MENU_Strumenti_Impostazioni.Click
        Dim Impostazioni As New Frm_Impostazioni
        Impostazioni.ShowDialog()
        Leggi_File_Lingua()
        Aggiorna_Form_Etichette()
    End Sub

    Private Sub ToolMenu_Impostazioni_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles ToolMenu_Impostazioni.Click
        MENU_Strumenti_Impostazioni_Click(sender, e)
    End Sub

#End Region

#Region "Form_MENU : TAB Invio Messaggi"

    ''' <summary>
    ''' Lets the user pick an MP3, WAV or WMA file, shows its path, measures its duration and
    ''' enables Play and Aggiungi.
    ''' </summary>
    Private Sub BT_Messaggi_Sfoglia_Click(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) Handles BT_Messaggi_Sfoglia.Click

        Dim Tempo As DateTime

        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "mp3"
        OpenFileDialog1.Filter = "File Audio MP3 (*.mp3)|*.mp3|File Audio WAV (*.wav)|*.wav|File Audio WMA (*.wma)|*.wma"
        OpenFileDialog1.FilterIndex = 1

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Traccia is a form field that holds the chosen path. It is quoted afterwards because
            ' the text box keeps the plain path that File.Exists checks.
            Traccia = OpenFileDialog1.FileName
            Me.TXT_Messaggi_Percorso.Text = Traccia
            Traccia = """" & Traccia & """"

            ' Stop Player
            If BT_Messaggi_Stop.Enabled = True Then
                ' BT_Messaggi_Stop is enabled only while a preview is open, so an enabled button
                ' means the alias must be released before Info_Traccia reuses it.
                Traccia_Stop()
            End If

            ' Legge Durata Traccia 
            Info_Traccia(Traccia, Tempo)
            ' BT_Messaggi_Aggiungi_Click later recovers the duration from the last eight
            ' characters of this label, which assumes an hh:mm:ss time follows the caption.
            Me.LBL_Messaggi_DurataTraccia.Text = FRM_MENU_LBL_MESSAGGI_DURATATRACCIA & " " & Tempo
            BT_Messaggi_Play.Enabled = True
            BT_Messaggi_Aggiungi.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the preview player: it stops polling, closes the alias and clears the playing flag
    ''' and counters. Closing an alias that is not open has no effect on the form.
    ''' </summary>
    Private Sub Traccia_Stop()
        Timer_Info.Enabled = False
        BT_Messaggi_Play.Text = FRM_MENU_BT_MESSAGGI_PLAY
        mciSendString("close FileAudio", "", 0, 0)
        StatusBar_Info.Text = "00:00:00 / 00:00:00 (stopped)"
        Traccia_Selezionata = False
        Num_Tracce_Play = 0
        Test_Play = False
    End Sub

#End Region

#Region "Form_MENU : TAB Invio Messaggi : Controllo Play"

    ''' <summary>
    ''' Uses the button's own text as the state. The Play caption opens and starts the track at the
    ''' current volume slider value; the Pause caption pauses it. Timer_Info_Tick then flips the
    ''' caption.
    ''' </summary>
    Private Sub BT_Messaggi_Play_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles BT_Messaggi_Play.Click

        Select Case BT_Messaggi_Play.Text
            Case FRM_MENU_BT_MESSAGGI_PLAY

                ' Timer Info Audio Enabled True
                Timer_Info.Enabled = True
                ' The path is re-read from the text box each time, so editing it between plays
                ' changes the file played.
                Traccia = TXT_Messaggi_Percorso.Text

                If System.IO.File.Exists(Traccia) Then
                    Traccia = """" & Traccia & """"
                    mciSendString("open " & Traccia & " alias FileAudio", "", 0, 0)
                    ' The slider value is passed unscaled as the MCI volume.
                    mciSendString("setaudio FileAudio volume to " & SCROLL_Messaggi_Volume.Value, "", 0, 0)
                    mciSendString("play FileAudio", "", 0, 0)
                    Traccia_Selezionata = True
                    BT_Messaggi_Stop.Enabled = True
                Else
                    ' For a missing file, the player controls and timer are reset here directly
                    ' instead of through Traccia_Stop, and the alias is never opened.
                    BT_Messaggi_Play.Enabled = False
                    BT_Messaggi_Play.Text = FRM_MENU_BT_MESSAGGI_PLAY
                    BT_Messaggi_Stop.Enabled = False
                    Traccia_Selezionata = False
                    Timer_Info.Enabled = False
                    MsgBox(FRM_MENU_BT_MESSAGGI_PLAY_DESC1, vbExclamation, "")
                End If

            Case FRM_MENU_BT_MESSAGGI_PAUSA
                mciSendString("pause FileAudio", "", 0, 0)
        End Select
    End Sub

    Private Sub BT_Messaggi_Stop_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles BT_Messaggi_Stop.Click

        ' Only sends the stop. Closing the alias and resetting the form happen on the next
        ' Timer_Info tick when the mode reads "stopped".
        mciSendString("stop FileAudio", "", 0, 0)
    End Sub

    ''' <summary>
    ''' The scroll bar is inverted: its top gives full volume. With Maximum 1000 and NewValue 250,
    ''' the volume is 750 and the label reads 750 / 10 = 75%.
    ''' </summary>
    Private Sub Scroll_Volume_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Scroll_Volume.Scroll
        Dim Volume As Integer

        Volume = (Scroll_Volume.Maximum - e.NewValue)
        mciSendString("setaudio FileAudio volume to " & Volume, "", 0, 0)

        Me.LBL_Volume.Text = ((Volume / (Scroll_Volume.Maximum / 100))) & "%"
    End Sub

    ''' <summary>
    ''' Validates the editor fields, asks for confirmation and saves them as section Track_n, where
    ''' n is the number chosen in the combo box. It then reloads the list and clears the editor.
    ''' Saving an existing number overwrites that section.
    ''' </summary>
    Private Sub BT_Messaggi_Aggiungi_Click(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) Handles BT_Messaggi_Aggiungi.Click

        Dim Intervallo_Da As String
        Dim Automatico As Boolean
        Dim Intervallo_A As String
        Dim Numero_Traccia As String
        Dim Descrizione As String
        Dim Percorso As String
        Dim Durata As Date
        Dim Num_Tracce As String
        Dim Volume As String

        Dim Errori As Integer = 0

        ' Verifiche Input Dati
        If TXT_Messaggi_Descrizione.Text.Length = 0 Then
            Errori = Errori + 1
        End If

        If TXT_Messaggi_Percorso.Text.Length = 0 Then
            Errori = Errori + 1
        End If

        ' The from/to fields are only checked for a manual track, where each must be numeric and
        ' at least two characters long. Every failed check adds one error, and any error blocks
        ' saving.
        If CHK_Messaggi_Automatico.Checked = False Then

            If TXT_Messaggi_Da.Text.Length < 2 Then
                Errori = Errori + 1
            End If

            If TXT_Messaggi_A.Text.Length < 2 Then
                Errori = Errori + 1
            End If

            If IsNumeric(TXT_Messaggi_Da.Text) = False Then
                Errori = Errori + 1
            End If

            If IsNumeric(TXT_Messaggi_A.Text) = False Then
                Errori = Errori + 1
            End If

        End If

        If Errori > 0 Then
            MsgBox(FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC3, vbInformation, FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC4)
        Else
            ' Only a Yes answer saves; No leaves the form unchanged.
            If MsgBox(FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC1, vbQuestion + vbYesNo, FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC2) = vbYes Then
                Numero_Traccia = CMB_Messaggi_Numero.Text
                Descrizione = TXT_Messaggi_Descrizione.Text
                Percorso = TXT_Messaggi_Percorso.Text
                ' Mid from position Length-7 returns the last eight characters. For a 20-character
                ' label it takes characters 13 to 20, for example "00:02:05". This is the fallback
                ' duration if the file cannot be measured below.
                Durata = Mid(LBL_Messaggi_DurataTraccia.Text, LBL_Messaggi_DurataTraccia.Text.Length - 7)
                Automatico = CHK_Messaggi_Automatico.Checked
                Intervallo_Da = TXT_Messaggi_Da.Text
                Intervallo_A = TXT_Messaggi_A.Text
                ' Stores volume as a percentage of the slider range. For example, a value of 500
                ' with Maximum 1000 gives 500 / 10 = 50.
                Volume = SCROLL_Messaggi_Volume.Value / (SCROLL_Messaggi_Volume.Maximum / 100)

                ' Info_Traccia opens and closes alias FileAudio itself, so a preview playing on that
                ' alias is stopped first.
                If BT_Messaggi_Stop.Enabled = True Then
                    Traccia_Stop()
                End If

                ' Controllo Correttezza Durata
                Info_Traccia("""" & Percorso & """", Durata)

                ' Ricevi Numero Tracce Presenti
                Num_Tracce = FileINI.Read(PERCORSO_TRACCE, "Tracce", "Numero", "0")
                ' Numero is the highest section index Carica_Lista_Tracce scans, so it rises to the
                ' number of the track saved when that is higher.
                If CInt(Numero_Traccia) > CInt(Num_Tracce) Then Num_Tracce = Numero_Traccia

                ' Salva Dati Traccia
                BT_Messaggi_Sfoglia.Enabled = True
                ' Numero is written before the track keys, so the count already covers the new
                ' section.
                FileINI.Write(PERCORSO_TRACCE, "Tracce", "Numero", Num_Tracce)
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Numero_Traccia, "Descrizione", Descrizione)
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Numero_Traccia, "Percorso", Percorso)
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Numero_Traccia, "Durata", Durata)
                ' New or edited tracks are always saved unchecked, so any previous check mark on
                ' that number is dropped.
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Numero_Traccia, "Selezionato", False)
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Numero_Traccia, "Automatico", Automatico)
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Numero_Traccia, "Da", Intervallo_Da)
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Numero_Traccia, "A", Intervallo_A)
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Numero_Traccia, "Volume", Volume)

                Carica_Lista_Tracce()
                Azzera_Form()
            End If
        End If
    End Sub

    Private Sub BT_Messaggi_Azzera_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles BT_Messaggi_Azzera.Click

        Azzera_Form()
    End Sub

    ''' <summary>
    ''' Restores the editor to its empty state with automatic mode on and the volume at half range.
    ''' It disables the preview buttons and re-enables the device buttons only while SerialPort1 is
    ''' open.
    ''' </summary>
    Private Sub Azzera_Form()
        Me.LBL_Messaggi_DurataTraccia.Text = FRM_MENU_LBL_MESSAGGI_DURATATRACCIA & " 00:00:00"
        Me.TXT_Messaggi_Descrizione.Text = ""
        Me.TXT_Messaggi_Percorso.Text = ""
        Me.TXT_Messaggi_Da.Text = ""
        Me.TXT_Messaggi_A.Text = ""
        Me.CHK_Messaggi_Automatico.Checked = True
        ' With Maximum 1000 this sets 500, and the label below shows 500 / 10 = 50%.
        Me.SCROLL_Messaggi_Volume.Value = SCROLL_Messaggi_Volume.Maximum / 2
        Me.LBL_Messaggi_VolumeVAL.Text = ((Me.SCROLL_Messaggi_Volume.Value / (Me.SCROLL_Messaggi_Volume.Maximum / 100))) & "%"
        Me.BT_Messaggi_Play.Enabled = False
        Me.BT_Messaggi_Stop.Enabled = False
        Me.BT_Messaggi_Aggiungi.Enabled = False

        'TAB Traccia Compatta
        If SerialPort1.IsOpen = True Then
            ' The device buttons depend on an open serial connection, so they stay as they are
            ' when the port is closed.
            BT_LANRODEX_REC.Enabled = True
            BT_LANRODEX_PLAY.Enabled = True
            BT_LANRODEX_STOP.Enabled = True
            BT_LANRODEX_ELIMINA.Enabled = True
            BT_LANRODEX_PLAY_DA_A.Enabled = True
        End If

    End Sub


#End Region

#Region "Form_MENU : TAB Riproduzione Messaggio su LANRODEX"
    ''' <summary>
    ''' Persists every row's check state to its Track_n section on each change, not just the row
    ''' that changed. It enables delete and play only while at least one row is checked.
    ''' </summary>
    Private Sub LIST_RiproduzioneLANRODEX_ItemChecked(ByVal sender As Object, _
                                                 ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LIST_RiproduzioneLANRODEX.ItemChecked
        Dim Traccia As String
        Dim n As Integer
        Dim Elementi_Selezionati As Integer = 0

        For n = 0 To LIST_RiproduzioneLANRODEX.Items.Count - 1
            ' Column 0 holds the INI section number, which is not necessarily n + 1 because
            ' skipped slots leave gaps.
            Traccia = LIST_RiproduzioneLANRODEX.Items(n).SubItems(0).Text
            If LIST_RiproduzioneLANRODEX.Items(n).Checked = True Then
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Traccia, "Selezionato", True)
                Elementi_Selezionati = Elementi_Selezionati + 1
            Else
                FileINI.Write(PERCORSO_TRACCE, "Track_" & Traccia, "Selezionato", False)
            End If
        Next

        If Elementi_Selezionati > 0 Then
            BT_RiproduzioneLANRODEX_Elimina.Enabled = True
            BT_RiproduzioneLANRODEX_Riproduci.Enabled = True
        Else
            BT_RiproduzioneLANRODEX_Elimina.Enabled = False
            BT_RiproduzioneLANRODEX_Riproduci.Enabled = False

        End If

    End Sub

    Private Sub LIST_RiproduzioneLANRODEX_SelectedIndexChanged(ByVal sender As Object, _
                                                          ByVal e As System.EventArgs) Handles LIST_RiproduzioneLANRODEX.SelectedIndexChanged
        If LIST_RiproduzioneLANRODEX.SelectedItems.Count > 0 Then
            ' Assumes the combo lists the track numbers 1, 2, 3 and so on in order, so number k is
            ' at index k - 1.
            CMB_Messaggi_Numero.SelectedIndex = LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(0).Text - 1
            TXT_Messaggi_Descrizione.Text = LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(1).Text
            TXT_Messaggi_Percorso.Text = LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(2).Text
            LBL_Messaggi_DurataTraccia.Text = FRM_MENU_LBL_MESSAGGI_DURATATRACCIA & " " & LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(3).Text
            CHK_Messaggi_Automatico.Checked = LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(4).Text
            TXT_Messaggi_Da.Text = LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(5).Text
            TXT_Messaggi_A.Text = LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(6).Text

            If LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(7).Text.Length > 0 Then
                ' Strips the trailing "%" and scales the percentage back to the slider range. For
                ' example, "75%" with Maximum 1000 gives 1000 / 100 * 75 = 750.
                SCROLL_Messaggi_Volume.Value = SCROLL_Messaggi_Volume.Maximum / 100 * Mid(LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(7).Text, 1, LIST_RiproduzioneLANRODEX.SelectedItems(0).SubItems(7).Text.Length - 1)
                LBL_Messaggi_VolumeVAL.Text = ((Me.SCROLL_Messaggi_Volume.Value / (Me.SCROLL_Messaggi_Volume.Maximum / 100))) & "%"
            Else
                SCROLL_Messaggi_Volume.Value = SCROLL_Messaggi_Volume.Maximum / 2
            End If

            If System.IO.File.Exists(TXT_Messaggi_Percorso.Text) Then
                BT_Messaggi_Play.Enabled = True
                BT_Messaggi_Aggiungi.Enabled = True
                ' Stop stays enabled only if a preview is already playing.
                If Traccia_Selezionata = True Then
                    BT_Messaggi_Stop.Enabled = True
                Else
                    BT_Messaggi_Stop.Enabled = False
                End If
            Else
                BT_Messaggi_Aggiungi.Enabled = False
                ' Selecting a row whose file is missing also ends any running preview.
                Traccia_Stop()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Blanks the identifying keys of every checked track so that Carica_Lista_Tracce skips those
    ''' sections. Numero is not lowered and the other keys remain, so the slots can be reused by
    ''' saving that number again.
    ''' </summary>
    Private Sub BT_RiproduzioneLANRODEX_Elimina_Click(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles BT_RiproduzioneLANRODEX_Elimina.Click
        Dim n As Integer
        Dim Traccia As String = ""

        If MsgBox(FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA_DESC1, vbQuestion + vbYesNo, FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA_DESC2) = vbYes Then
            For n = 0 To LIST_RiproduzioneLANRODEX.Items.Count - 1
                If LIST_RiproduzioneLANRODEX.Items(n).Checked = True Then
                    Traccia = LIST_RiproduzioneLANRODEX.Items(n).SubItems(0).Text
                    ' An empty description is enough for the section to be skipped on reload; the
                    ' path and duration are cleared as well.
                    FileINI.Write(PERCORSO_TRACCE, "Track_" & Traccia, "Descrizione", "")
                    FileINI.Write(PERCORSO_TRACCE, "Track_" & Traccia, "Percorso", "")
                    FileINI.Write(PERCORSO_TRACCE, "Track_" & Traccia, "Durata", "")
                    FileINI.Write(PERCORSO_TRACCE, "Track_" & Traccia, "Selezionato", False)
                End If
            Next

            Carica_Lista_Tracce()
        End If

    End Sub

    ''' <summary>
    ''' Ends any preview and returns the form to its idle state. It stops the play and record
    ''' timers, clears the editor path and description, and resets the playback time fields.
    ''' </summary>
    Private Sub BT_RiproduzioneLANRODEX_Stop_Click(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles BT_RiproduzioneLANRODEX_Stop.Click

        If Traccia_Selezionata = True Then
            Traccia_Stop()
        End If

        ' Stop Traccia Player
        BT_Messaggi_Play.Enabled = False
        BT_Messaggi_Stop.Enabled = False
        ' Setting Value in code does not raise the Scroll event, so no MCI volume is sent. Because
        ' the bar is inverted, the label below computes (Max - Max) / ... = 0%.
        Scroll_Volume.Value = Scroll_Volume.Maximum

        LBL_Volume.Text = ((Scroll_Volume.Maximum - Scroll_Volume.Value) / (Scroll_Volume.Maximum / 100)) & "%"

        ' Riabilitazione Form
        BT_RiproduzioneLANRODEX_Riproduci.Text = FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI
        LIST_RiproduzioneLANRODEX.Enabled = True
        BT_Messaggi_Sfoglia.Enabled = True
        BT_Messaggi_Azzera.Enabled = True
        CHK_Messaggi_Automatico.Enabled = True
        TXT_Messaggi_Da.Enabled = True
        TXT_Messaggi_A.Enabled = True
        TXT_Messaggi_Descrizione.Enabled = True
        TXT_Messaggi_Percorso.Enabled = True
        CMB_Messaggi_Numero.Enabled = True
        ' Both device timers are stopped here, so this handler also ends a running play or record
        ' sequence.
        Timer_Play.Enabled = False
        Timer_Rec.Enabled = False
        BT_RiproduzioneLANRODEX_Stop.Enabled = False
        BT_RiproduzioneLANRODEX_Elimina.Enabled = True
        BT_RiproduzioneLANRODEX_Controllo.Enabled = True
        TXT_Messaggi_Descrizione.Text = ""
        TXT_Messaggi_Percorso.Text = ""
        StatusBar_Traccia.Text = ""
        Tracce_Tempo_Play = "00:00:00"
        Tracce_Tempo = "00:00:00"
        Traccia_Num_Play = 0

        If SerialPort1.IsOpen = True Then
            BT_LANRODEX_REC.Enabled = True
            BT_LANRODEX_ELIMINA.Enabled = True
            BT_LANRODEX_PLAY.Enabled = True
            BT_LANRODEX_STOP.Enabled = True
            BT_LANRODEX_PLAY_DA_A.Enabled = True
        End If

    End Sub

#End Region



End Class
