<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIKImain
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents WordLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lchinese As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents usertext As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents SREngines As System.Windows.Forms.ListBox
    Friend WithEvents Command13 As System.Windows.Forms.Button
    Friend WithEvents addwords As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents AudioOutputCB As System.Windows.Forms.ComboBox
    Friend WithEvents VolumeSldr As System.Windows.Forms.TrackBar
    Friend WithEvents test As System.Windows.Forms.Button
    Friend WithEvents Testtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RateSldr As System.Windows.Forms.TrackBar
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents VoiceCB As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents modifywords As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Richtrain As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Labuserexp As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents userpinying As System.Windows.Forms.RichTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Textopin As System.Windows.Forms.TextBox
    Friend WithEvents Texttitle As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents ListView3 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents listwords As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Listgrous As System.Windows.Forms.ListBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents currentDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents timeZoneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents restartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents frameworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents osMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Web As System.Windows.Forms.WebBrowser
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Combcity As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Comselect As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ad1 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents ad2 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents ad3 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents ad4 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents answers As System.Windows.Forms.Label
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Listmove As System.Windows.Forms.ListBox
    Friend WithEvents MediaPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Bmovnext As System.Windows.Forms.Button
    Friend WithEvents Bmovpre As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents respons As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents ad5 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents FlashAd As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents Web2 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Private Recognizer As SpeechLib.SpInprocRecognizer
    Private myGrammar As SpeechLib.ISpeechRecoGrammar
    Private RecoResult As SpeechLib.ISpeechRecoResult

    Public Grammar As SpeechLib.ISpeechRecoGrammar
    Private WithEvents MyConn As New System.Data.OleDb.OleDbConnection(nettest.ConnStr)
    Private WithEvents MywordDataset As New System.Data.DataSet
    Private WithEvents Mdoubleywords As New System.Data.DataSet
    Private MyartsDataSet As New System.Data.DataSet
    Private myownwrodsdataset As New System.Data.DataSet
    Private path As String = My.Application.Info.DirectoryPath & "\movies\"
    Dim recordcount As Integer = 0
    Dim recordno As Integer = 0
    Dim recordcountdoubel As Integer = 0
    Dim recordnodoubel As Integer = 0
    Public grammar2 As SpeechLib.ISpeechRecoGrammar
    Public gRules As SpeechLib.ISpeechGrammarRules
    Public gRule As SpeechLib.ISpeechGrammarRule
    Public state As SpeechLib.ISpeechGrammarRuleState
    Public buffer As String = ""
    Public gData As Object
    Private userinfor As nettest.information
    Private artstrings() As String
    Private trainstrings As String = ""
    Private liswords() As String
    Private _movieIndex As Integer = 0
    Private start As Integer
    Private endtime As Integer
    Private moviecont As Integer
    Private weburl As String
    Private newsid As Integer = 0
    Private zhunayi() As String

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
