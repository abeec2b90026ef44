''' <summary>
''' Stato condiviso dal programma: percorsi dei file INI, impostazioni della porta COM, dati del
''' modello LANRODEX e stato della riproduzione e della registrazione delle tracce.
''' </summary>
Module Variabili

    'Percorsi dei file INI (Config.ini e Tracce.ini)
    Public PERCORSO_INI As String = ""
    Public PERCORSO_TRACCE As String = ""

    'Impostazioni della porta COM lette da Config.ini
    Public COM_PORTA As String = ""
    Public COM_BAUD As String = ""
    Public COM_DATABIT As String = ""
    Public COM_STOPBIT As String = ""

    'Modello LANRODEX (indici delle ComboBox) e numero di locazioni
    Public LANRODEX_TIPO As Integer
    Public LANRODEX_ROSC As Integer
    Public LANRODEX_Num_LOC As Integer

    'Riproduzione delle tracce sul PC
    Public Traccia_Selezionata As Boolean
    Public Test_Play As Boolean
    Public Num_Tracce_Play As Integer
    Public Traccia_Num_Play As Integer
    Public Tracce_Tempo_Play As Date
    Public Tracce_Tempo As Date
    Public Tracce_Tempo_Play_Ultimo As Date

    'Registrazione su LANRODEX
    Public LANRODEX_REC As Boolean
    Public LANRODEX_REC_DA As Integer
    Public LANRODEX_REC_A As Integer
    Public Rec_Pausa As Boolean

    'Comunicazione seriale: funzione in attesa di risposta, ultima riga ricevuta e tentativi di reset
    Public LANRODEX_Funzione As String = ""
    Public rx_seriale As String = ""
    Public TENTATIVI As Integer

End Module
