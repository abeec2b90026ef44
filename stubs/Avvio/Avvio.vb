''' <summary>
''' Avviatore: sostituisce l'evento seriale che Mono non dà. Sta nella cartella di FenriLia.exe e lo
''' esegue nel proprio processo. Mono non solleva mai SerialPort.DataReceived su Linux: finché la
''' SerialPort1 della Frm_Menu aperta è aperta e ha byte da leggere, un thread in background lo
''' solleva attraverso l'OnDataReceived interno di Mono, una chiamata alla volta, come Windows.
''' </summary>
Public Module Avvio

    <STAThread>
    Sub Main(ByVal Argomenti As String())
        ' Un dominio proprio fa di FenriLia.exe l'assembly d'ingresso, da cui My.Application.Info legge.
        Dim Dominio As AppDomain = AppDomain.CreateDomain("FenriLia")
        Dominio.DoCallBack(AddressOf Avvia_Pompa)
        Dominio.ExecuteAssembly(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FenriLia.exe"), Argomenti)
    End Sub

    Public Sub Avvia_Pompa()
        Dim Pompa As New Thread(AddressOf Pompa_Seriale)
        Pompa.IsBackground = True
        Pompa.Start()
    End Sub

    Private Sub Pompa_Seriale()
        Dim Solleva As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.NonPublic Or BindingFlags.Instance,
                                                             Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim Evento As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance,
                                                        Nothing, New Object() {SerialData.Chars}, Nothing)
        Do
            Try
                Dim Porta As SerialPort = Porta_Aperta()
                If Porta IsNot Nothing AndAlso Porta.BytesToRead > 0 Then
                    Solleva.Invoke(Porta, New Object() {Evento})
                    Continue Do
                End If
            Catch Errore As InvalidOperationException
                ' La porta si è chiusa o l'elenco delle finestre è cambiato mentre lo si leggeva.
            Catch Errore As IO.IOException
                ' Il cavo si è staccato: la porta resta aperta, ma non c'è nulla da leggere.
            End Try
            Thread.Sleep(20)
        Loop
    End Sub

    Private Function Porta_Aperta() As SerialPort
        For Each Finestra As Form In Application.OpenForms
            If TypeOf Finestra Is Frm_Menu Then
                Dim Porta As SerialPort = CType(GetType(Frm_Menu).GetProperty("SerialPort1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Finestra), SerialPort)
                If Porta.IsOpen Then Return Porta
            End If
        Next
        Return Nothing
    End Function

End Module
