Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Avvia Frm_Menu come lo avvia il programma, dalla cartella di FenriLia.exe e senza file INI, e
''' risponde alle finestre modali al posto dell'utente. Ogni prova chiude le finestre che ha aperto.
''' </summary>
Public MustInherit Class Prova_Finestra
    Implements IDisposable

    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv As String()) As Integer
    End Function

    Protected Shared ReadOnly Cartella As String = Path.GetDirectoryName(GetType(Frm_Menu).Assembly.Location)

    Protected Sub New()
        ' Application.StartupPath è la cartella del primo argomento del processo: quella di FenriLia.exe.
        mono_runtime_set_main_args(1, {GetType(Frm_Menu).Assembly.Location})
        For Each Nome As String In Directory.GetFiles(Cartella, "*.ini")
            File.Delete(Nome)
        Next
        Traccia_Selezionata = False
        Test_Play = False
        LANRODEX_REC = False
        LANRODEX_Funzione = ""
    End Sub

    Protected Function Avvia() As Frm_Menu
        Dim Menu As New Frm_Menu
        Menu.Show()
        Application.DoEvents()
        Return Menu
    End Function

    ''' <summary>Fa girare la finestra finché Condizione è vera, al più per Secondi.</summary>
    Protected Shared Sub Attendi(ByVal Condizione As Func(Of Boolean), Optional ByVal Secondi As Integer = 10)
        Dim Fine As Date = Now.AddSeconds(Secondi)
        Do Until Condizione()
            Assert.True(Now < Fine, "Tempo scaduto")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Titoli delle finestre modali a cui la prova ha risposto.</summary>
    Protected Titoli As New List(Of String)

    ''' <summary>Alla prossima finestra modale che si apre esegue Azione, come farebbe l'utente.</summary>
    Protected Sub Rispondi(ByVal Azione As Action(Of Form))
        Dim Orologio As New Timer With {.Interval = 50}
        AddHandler Orologio.Tick, Sub()
                                      For Each Finestra As Form In Application.OpenForms
                                          If Finestra.Modal AndAlso Finestra.Visible Then
                                              Orologio.Dispose()
                                              Titoli.Add(Finestra.Text)
                                              Azione(Finestra)
                                              Exit For
                                          End If
                                      Next
                                  End Sub
        Orologio.Start()
    End Sub

    Protected Shared ReadOnly Sì As Action(Of Form) = Sub(Finestra) Finestra.DialogResult = DialogResult.Yes
    Protected Shared ReadOnly OK As Action(Of Form) = Sub(Finestra) Finestra.DialogResult = DialogResult.OK

    ''' <summary>Scrive in Tracce.ini una traccia spuntata, con locazioni automatiche.</summary>
    Protected Shared Sub Scrivi_Traccia(ByVal Numero As Integer, ByVal Descrizione As String, ByVal Percorso As String, ByVal Durata As String, ByVal Volume As Integer)
        For Each Chiave In {"Descrizione", "Percorso", "Durata", "Selezionato", "Automatico", "Da", "A", "Volume"}.Zip(
            {Descrizione, Percorso, Durata, "True", "True", "", "", CStr(Volume)}, Function(C, V) {C, V})
            Scrivi_INI(Percorso_Tracce_INI(), "Track_" & Numero, Chiave(0), Chiave(1))
        Next
        Scrivi_INI(Percorso_Tracce_INI(), "Tracce", "Numero", CStr(Numero))
    End Sub

    ''' <summary>Scrive un file WAV muto (8 kHz, 8 bit, mono) della durata data.</summary>
    Protected Shared Function Crea_WAV(ByVal Nome As String, ByVal Secondi As Integer) As String
        Dim Percorso As String = Path.Combine(Path.GetTempPath(), "FenriLia_" & Nome & ".wav")
        Dim Dati As Integer = 8000 * Secondi
        Using W As New BinaryWriter(File.Create(Percorso))
            W.Write("RIFF".ToCharArray())
            W.Write(36 + Dati)
            W.Write("WAVEfmt ".ToCharArray())
            For Each Valore As Integer In {16, &H10001, 8000, 8000, &H80001}
                W.Write(Valore)
            Next
            W.Write("data".ToCharArray())
            W.Write(Dati)
            W.Write(New Byte(Dati - 1) {})
        End Using
        Return Percorso
    End Function

    ''' <summary>Scrive Percorso nel campo del nome del file e preme Apri/Salva.</summary>
    Protected Shared Function Scegli(ByVal Dialogo As FileDialog, ByVal Percorso As String) As Action(Of Form)
        Return Sub(Finestra)
                   Dim Campo = Function(Nome As String) GetType(FileDialog).GetField(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dialogo)
                   DirectCast(Campo("fileNameComboBox"), ComboBox).Text = Percorso
                   DirectCast(Campo("openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToArray()
            Finestra.Close()
        Next
        Application.DoEvents()
    End Sub

End Class
