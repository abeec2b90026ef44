' Turns the duration of audio tracks into a count of device locations, using the oscillator value
' in CMB_Tipo_ROSC and the location total that the model combo stores in
' Variabili.LANRODEX_Num_LOC. It also colours the playlist rows by whether each file exists, and
' it opens or closes SerialPort1. Aggiorna_Form_COM keeps the buttons, the status bar and the
' status timer matched to the port state. Each line that arrives on the port is passed to the UI
' thread for Controlla_Dato_Seriale. The Calcola_Loc functions read the combo text again on every
' call, so they always use the current selection.
Imports System.Drawing.Color

Partial Public Class Frm_Menu

    ''' <summary>
    ''' Gives the number of locations that one track of the given length takes up, by dividing its
    ''' length in seconds by the seconds per location.
    ''' </summary>
    Private Function Calcola_Loc(ByVal Traccia_Tempo_Totale As Date) As Integer
        Dim Frequenza As Double
        Dim Loc As Integer
        Dim Periodo As Double
        ' Drops the last four characters of the combo text, parses the rest, divides it by 1000
        ' and rounds it to a whole ROsc. A remainder of 160000 gives ROsc 160, so Frequenza is 4
        ' and Periodo is 0.25. Text shorter than four characters makes Mid throw.
        Dim ROsc As Long = CLng(CDbl(Mid(CMB_Tipo_ROSC.Text, 1, CMB_Tipo_ROSC.Text.Length - 4)) / 1000)
        Frequenza = 640 / ROsc
        Periodo = 1 / Frequenza
        Dim Secondi_Loc As Double
        ' LANRODEX_Num_LOC cancels out on the next line, so Secondi_Loc always equals Periodo. Example:
        ' 239 locations at Periodo 0.25 give 59.75 seconds in total.
        Dim Secondi_Totali As Double = Variabili.LANRODEX_Num_LOC * Periodo
        Secondi_Loc = Secondi_Totali / Variabili.LANRODEX_Num_LOC
        ' Only the hour, minute and second are used, so any day part of the Date is ignored.
        Dim Secondi_Traccia As Double = Traccia_Tempo_Totale.Hour * 3600 + Traccia_Tempo_Totale.Minute * 60 + Traccia_Tempo_Totale.Second
        ' CInt rounds to the nearest whole number, and halves go to the even number. A 1-minute
        ' track at Periodo 0.25 gives 60 / 0.25 = 240. If ROsc rounds to 0, Periodo is 0 and CInt
        ' throws on the infinite or NaN quotient.
        Loc = CInt(Secondi_Traccia / Secondi_Loc)
        Return Loc
    End Function

    ''' <summary>
    ''' This returns LANRODEX_Num_LOC unchanged, and its real results come back through the ByRef
    ''' arguments. Example: 59.75 seconds is rounded to a Secondi_Max of 60.
    ''' </summary>
    Private Function Calcola_Loc(ByRef Frequenza As Double, ByRef Secondi_Max As Integer) As Integer
        Dim Periodo As Double
        Dim ROsc As Long = CLng(CDbl(Mid(CMB_Tipo_ROSC.Text, 1, CMB_Tipo_ROSC.Text.Length - 4)) / 1000)
        Frequenza = 640 / ROsc
        Periodo = 1 / Frequenza
        Dim Secondi_Totali As Double = Variabili.LANRODEX_Num_LOC * Periodo
        Secondi_Max = CInt(Secondi_Totali)
        Return Variabili.LANRODEX_Num_LOC
    End Function

    ''' <summary>
    ''' Adds up the durations of the checked rows whose file exists, then converts the total into
    ''' locations with the same formula as Calcola_Loc(Date).
    ''' </summary>
    Private Function Calcola_Loc_Totali() As Integer
        Dim Durata As Date
        Dim Intervallo As TimeSpan
        Dim Frequenza As Double
        Dim Loc As Integer
        Dim Periodo As Double
        Dim ROsc As Long
        Dim Secondi_Loc, Secondi_Totali, Secondi_Traccia As Double
        Dim Tempo_Totale As Date = CDate("00:00:00")
        Dim i As Integer
        For i = 0 To LIST_RiproduzioneLANRODEX.Items.Count - 1
            If LIST_RiproduzioneLANRODEX.Items(i).Checked Then
                If System.IO.File.Exists(LIST_RiproduzioneLANRODEX.Items(i).SubItems(2).Text) Then
                    Durata = CDate(LIST_RiproduzioneLANRODEX.Items(i).SubItems(3).Text)
                    Intervallo = New TimeSpan(0, Durata.Hour, Durata.Minute, Durata.Second)
                    Tempo_Totale = Tempo_Totale.Add(Intervallo)
                    ' Only checked rows are recoloured here, and missing files are left out of the
                    ' total.
                    LIST_RiproduzioneLANRODEX.Items(i).BackColor = Color.LightGreen
                Else
                    LIST_RiproduzioneLANRODEX.Items(i).BackColor = Color.Orange
                End If
            End If
        Next
        ROsc = CLng(CDbl(Mid(CMB_Tipo_ROSC.Text, 1, CMB_Tipo_ROSC.Text.Length - 4)) / 1000)
        Frequenza = 640 / ROsc
        Periodo = 1 / Frequenza
        Secondi_Totali = Variabili.LANRODEX_Num_LOC * Periodo
        Secondi_Loc = Secondi_Totali / Variabili.LANRODEX_Num_LOC
        Secondi_Traccia = Tempo_Totale.Hour * 3600 + Tempo_Totale.Minute * 60 + Tempo_Totale.Second
        Loc = CInt(Secondi_Traccia / Secondi_Loc)
        Return Loc
    End Function

    Private Sub SCROLL_Messaggi_Volume_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SCROLL_Messaggi_Volume.Scroll
        Dim Valore As Integer = e.NewValue
        ' VB's / gives a fractional result. With Maximum 1000, a value of 333 shows "33.3%".
        LBL_Messaggi_VolumeVAL.Text = Valore / (SCROLL_Messaggi_Volume.Maximum / 100) & "%"
        ' The raw scroll value is sent without scaling, so the scrollbar range sets the volume
        ' units sent to the MCI device opened as FileAudio.
        mciSendString("setaudio FileAudio volume to " & Valore, "", 0, 0)
    End Sub

    Private Sub CHK_Messaggi_Automatico_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHK_Messaggi_Automatico.CheckStateChanged
        Select Case CHK_Messaggi_Automatico.Checked
            Case False
                TXT_Messaggi_Da.Enabled = True
                TXT_Messaggi_A.Enabled = True
            Case True
                TXT_Messaggi_Da.Enabled = False
                TXT_Messaggi_A.Enabled = False
        End Select
    End Sub

    Private Sub BT_RiproduzioneLANRODEX_Controllo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_RiproduzioneLANRODEX_Controllo.Click
        Dim i As Integer
        Dim Num_Tracce As Integer = LIST_RiproduzioneLANRODEX.Items.Count
        Dim Percorso As String
        ' Unlike Calcola_Loc_Totali, this checks every row, checked or not.
        For i = 0 To Num_Tracce - 1
            Percorso = LIST_RiproduzioneLANRODEX.Items(i).SubItems(2).Text
            If System.IO.File.Exists(Percorso) Then
                LIST_RiproduzioneLANRODEX.Items(i).BackColor = Color.LightGreen
            Else
                LIST_RiproduzioneLANRODEX.Items(i).BackColor = Color.Orange
            End If
        Next
    End Sub

    Private Sub CMB_TipoLANRODEX_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMB_TipoLANRODEX.SelectedIndexChanged
        ' An index that is not listed, such as -1, leaves the previous LANRODEX_Num_LOC in place.
        Select Case CMB_TipoLANRODEX.SelectedIndex
            Case 0
                Variabili.LANRODEX_Num_LOC = 239
            Case 1
                Variabili.LANRODEX_Num_LOC = 319
            Case 2
                Variabili.LANRODEX_Num_LOC = 399
            Case 3
                Variabili.LANRODEX_Num_LOC = 479
            Case 4
                Variabili.LANRODEX_Num_LOC = 719
            Case 5
                Variabili.LANRODEX_Num_LOC = 959
            Case 6
                Variabili.LANRODEX_Num_LOC = 1199
            Case 7
                Variabili.LANRODEX_Num_LOC = 1439
            Case 8
                Variabili.LANRODEX_Num_LOC = 1679
            Case 9
                Variabili.LANRODEX_Num_LOC = 1919
        End Select
        Dim Frequenza As Double
        Dim Frequenza_Testo As String
        Dim Secondi_Max As Integer
        LBL_Tipo_MaxLoc_Testo.Text = CStr(Calcola_Loc(Frequenza, Secondi_Max))
        Frequenza_Testo = CStr(Frequenza)
        ' 640 / 3 prints as 213.333..., which is cut to "213.3". CStr uses the current culture, so
        ' the decimal separator can vary.
        If Frequenza_Testo.Length > 5 Then Frequenza_Testo = Mid(Frequenza_Testo, 1, 5)
        LBL_Tipo_Frequenza_Testo.Text = Frequenza_Testo & " kHz"
        LBL_Tipo_SecMax_Testo.Text = CStr(Secondi_Max)
        ' Both combo indexes are written to the INI file each time the model changes.
        INI.Scrivi_INI(Variabili.PERCORSO_INI, "LANRODEX", "Modello", CStr(CMB_TipoLANRODEX.SelectedIndex))
        INI.Scrivi_INI(Variabili.PERCORSO_INI, "LANRODEX", "ROsc", CStr(CMB_Tipo_ROSC.SelectedIndex))
    End Sub

    Private Sub ToolMenu_COM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolMenu_COM.Click
        Apri_COM()
    End Sub

    Private Sub Apri_COM()
        ' Any failure, such as Open throwing, is skipped. Aggiorna_Form_COM then reads IsOpen and
        ' shows the state the port really has.
        On Error Resume Next
        If Not SerialPort1.IsOpen Then
            SerialPort1.PortName = Variabili.COM_PORTA
            SerialPort1.BaudRate = CInt(Variabili.COM_BAUD)
            SerialPort1.DataBits = CInt(Variabili.COM_DATABIT)
            ' The number is cast straight to the StopBits enum: 0 is None, 1 is One, 2 is Two and
            ' 3 is OnePointFive.
            SerialPort1.StopBits = CType(CInt(Variabili.COM_STOPBIT), System.IO.Ports.StopBits)
            SerialPort1.Handshake = System.IO.Ports.Handshake.None
            SerialPort1.Parity = System.IO.Ports.Parity.None
            SerialPort1.Open()
            Aggiorna_Form_COM()
        Else
            ' Aggiorna_Form_COM disables only Timer_StatoLANRODEX. The play and info timers and
            ' the REC flag are reset only here, before the port closes.
            Timer_StatoLANRODEX.Enabled = False
            Timer_Play.Enabled = False
            Timer_Info.Enabled = False
            Variabili.LANRODEX_REC = False
            SerialPort1.Close()
            Aggiorna_Form_COM()
        End If
    End Sub

    Private Sub Aggiorna_Form_COM()
        If SerialPort1.IsOpen Then
            BT_TipoLANRODEX.Enabled = True
            With StatusBar_COM
                .Text = Variabili.COM_PORTA & " " & Lingua_Sistema.FRM_MENU_LBL_COM_OPEN & " " & Variabili.COM_BAUD & "bps"
            End With
            Timer_StatoLANRODEX.Enabled = True
            BT_LANRODEX_PLAY.Enabled = True
            BT_LANRODEX_REC.Enabled = True
            BT_LANRODEX_STOP.Enabled = True
            BT_LANRODEX_ELIMINA.Enabled = True
            BT_LANRODEX_PLAY_DA_A.Enabled = True
            ' TENTATIVI is set to 2 before the first send, so Invio_Seriale starts with that
            ' value.
            Variabili.TENTATIVI = 2
            Invio_Seriale("W", "W")
        Else
            BT_TipoLANRODEX.Enabled = False
            StatusBar_COM.Text = Variabili.COM_PORTA & " " & Lingua_Sistema.FRM_MENU_LBL_COM_CLOSE
            Timer_StatoLANRODEX.Enabled = False
            BT_LANRODEX_PLAY.Enabled = False
            BT_LANRODEX_REC.Enabled = False
            BT_LANRODEX_STOP.Enabled = False
            BT_LANRODEX_ELIMINA.Enabled = False
            BT_LANRODEX_PLAY_DA_A.Enabled = False
        End If
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.EventArgs) Handles SerialPort1.DataReceived
        Dim Dato As String = ""
        ' Any error, such as a read timeout or a port closed during the read, ends the handler
        ' without a message.
        On Error GoTo L0
        ' ReadLine waits for the port's NewLine sequence. The line is forwarded only when
        ' InvokeRequired is true.
        Dato = SerialPort1.ReadLine()
        ' The line is posted to the UI thread through the text box's BeginInvoke, so this thread never
        ' waits for the UI thread, which may be closing the port.
        If Me.InvokeRequired Then
            With TXT_LOG
                .BeginInvoke(New CambiaTesto(AddressOf Controlla_Dato_Seriale), New Object() {Dato})
            End With
        End If
L0:
    End Sub

End Class
