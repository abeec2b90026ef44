' Designer-generated half of the main form: it declares the form's controls as WithEvents fields,
' along with a serial port, two UI timers, a save-file dialog and a menu item, so that handlers in
' the form's other partial part can bind to them. The constructor builds the controls, and Dispose
' releases the component container before handing off to the base form. Two sound paths sit side
' by side: the ANSI MCI entry point in winmm.dll, which takes text commands, and a SoundPlayer
' instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent is what assigns the control fields, so any form code that touches them
    ''' has to run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form.Dispose run even if disposing the container throws, so
        ' the window handle is still released.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), not
            ' from the finalizer path. The null check covers forms whose designer never created
            ' the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TXT_Messaggi_A As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Messaggi_Da As System.Windows.Forms.TextBox
    Friend WithEvents CHK_Messaggi_Automatico As System.Windows.Forms.CheckBox
    Friend WithEvents BT_RiproduzioneLANRODEX_Controllo As System.Windows.Forms.Button
    Friend WithEvents LBL_Messaggi_VolumeVAL As System.Windows.Forms.Label
    Friend WithEvents LIST_RiproduzioneLANRODEX_Da As System.Windows.Forms.ColumnHeader
    Friend WithEvents LIST_RiproduzioneLANRODEX_A As System.Windows.Forms.ColumnHeader
    Friend WithEvents LIST_RiproduzioneLANRODEX_Volume As System.Windows.Forms.ColumnHeader
    Friend WithEvents LBL_RiproduzioneLANRODEX_TracciaKO As System.Windows.Forms.Label
    Friend WithEvents LBL_RiproduzioneLANRODEX_TracciaOK As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LIST_RiproduzioneLANRODEX_Loc As System.Windows.Forms.ColumnHeader
    Friend WithEvents BT_RiproduzioneLANRODEX_Stop As System.Windows.Forms.Button
    ''' <summary>
    ''' SerialPort raises its events, such as DataReceived, on a worker thread, so handlers must
    ''' marshal back to the UI thread before they touch these controls.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents TXT_LOG As System.Windows.Forms.TextBox
    Friend WithEvents BT_LANRODEX_PLAY As System.Windows.Forms.Button
    Friend WithEvents BT_LANRODEX_STOP As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer ticks on the UI thread, so its handler can update labels and the
    ''' status bar directly.
    ''' </summary>
    Friend WithEvents Timer_StatoLANRODEX As System.Windows.Forms.Timer
    Friend WithEvents BT_LANRODEX_REC As System.Windows.Forms.Button
    Friend WithEvents StatusBar_LANRODEX As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LBL_Tipo_MaxLoc_Testo As System.Windows.Forms.Label
    Friend WithEvents LBL_Tipo_Frequenza_Testo As System.Windows.Forms.Label
    Friend WithEvents LBL_Tipo_Frequenza As System.Windows.Forms.Label
    Friend WithEvents LBL_Tipo_MaxLoc As System.Windows.Forms.Label
    Friend WithEvents LBL_Tipo_SecMax_Testo As System.Windows.Forms.Label
    Friend WithEvents LBL_Tipo_SecMax As System.Windows.Forms.Label
    Friend WithEvents BT_LANRODEX_ELIMINA As System.Windows.Forms.Button
    Friend WithEvents Timer_Rec As System.Windows.Forms.Timer
    Friend WithEvents BT_LANRODEX_PLAY_DA_A As System.Windows.Forms.Button
    Friend WithEvents TXT_A As System.Windows.Forms.TextBox
    Friend WithEvents TXT_DA As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MENU_File_Apri As System.Windows.Forms.ToolStripMenuItem

    Dim Traccia As String = "" ' FILE DA RIPRODURRE !

#Region "VARIABILI SOUND"
    ' VARIABILI
    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
#End Region

    ''' <summary>
    ''' SoundPlayer plays only WAV data, separately from any MCI device opened through
    ''' mciSendString.
    ''' </summary>
    Dim PlaySound As New Media.SoundPlayer

End Class
