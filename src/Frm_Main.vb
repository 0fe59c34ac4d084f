''' <summary>
''' Defines two tile kinds and the main window, which hosts the other tools as child windows and
''' keeps a running text log. Startup runs this form. On load, the log is cleared and stamped with a
''' title, the date, and the name and version of the running executable and each assembly it
''' references. Other code can append timestamped actions or plain messages to the log. A timer
''' keeps a status-bar clock current. Each menu handler logs what it opens before showing that
''' window inside this one.
''' </summary>
Public Enum TileTypes
    MapTile
    StaticTile
End Enum
Partial Public Class Frm_Main

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment. Application.Run blocks until this form
    ''' closes, which ends the program.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Frm_Main)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SystemLog()
    End Sub

    ''' <summary>
    ''' Setting SelectionFont just before each AppendText styles only the newly appended text,
    ''' because the insertion point sits at the end after every append.
    ''' </summary>
    Private Sub SystemLog()

        Me.RichTextBox1.Clear()
        Me.RichTextBox1.SelectionFont = New Font("Arial", 16, FontStyle.Bold)
        Me.RichTextBox1.AppendText("Ultima Online Landscaper" + vbNewLine)
        Me.RichTextBox1.SelectionFont = New Font("Arial", 8, FontStyle.Regular)
        Me.RichTextBox1.AppendText(String.Format("Date:{0}" + vbNewLine, Now.ToString("dd/MMM/yyyy hh:mm tt")))
        Me.RichTextBox1.AppendText("---------------------------------------------------------" + vbNewLine)
        Dim Assemblies() As System.Reflection.Assembly = AppDomain.CurrentDomain.GetAssemblies()
        For Each Assm As System.Reflection.Assembly In Assemblies
            ' Only assemblies with an entry point (the running executable) get listed with their
            ' references. Other loaded libraries appear only if that executable references them.
            If Assm.EntryPoint IsNot Nothing Then
                Dim AssmName As System.Reflection.AssemblyName = Assm.GetName()

                Me.RichTextBox1.SelectionFont = New Font("Arial", 8, FontStyle.Regular)
                Me.RichTextBox1.AppendText(String.Format("{0} version:{1}" + vbNewLine, AssmName.Name, AssmName.Version.ToString))

                Dim RefAssmNames As System.Reflection.AssemblyName() = Assm.GetReferencedAssemblies()
                For Each RefAssmName As System.Reflection.AssemblyName In RefAssmNames
                    With RefAssmName
                        Me.RichTextBox1.AppendText(String.Format("{0} version:{1}" + vbNewLine, .Name, .Version.ToString))
                    End With
                Next RefAssmName
            End If
        Next Assm
        Me.RichTextBox1.SelectionFont = New Font("Arial", 8, FontStyle.Regular)
        Me.RichTextBox1.AppendText("---------------------------------------------------------" + vbNewLine)

    End Sub

    Public Sub Add_ActionLog(ByVal Action As String, ByVal NewLine As Boolean)
        ' The font is reset first because an earlier append may have left bold selected.
        Me.RichTextBox1.SelectionFont = New Font("Arial", 8, FontStyle.Regular)
        Me.RichTextBox1.AppendText(String.Format("[{0}] ", Now.ToString("dd/MMM hh:mm tt")))
        Me.RichTextBox1.SelectionFont = New Font("Arial", 8, FontStyle.Bold)
        Me.RichTextBox1.AppendText(Action)
        ' Passing False lets a following Add_MsgLog call finish the same line in regular font.
        If NewLine Then Me.RichTextBox1.AppendText(vbNewLine)
    End Sub
    Public Sub Add_MsgLog(ByVal Msg As String, ByVal NewLine As Boolean)
        Me.RichTextBox1.SelectionFont = New Font("Arial", 8, FontStyle.Regular)
        Me.RichTextBox1.AppendText(Msg)
        If NewLine Then Me.RichTextBox1.AppendText(vbNewLine)
    End Sub
    Private Sub Menu_Viewer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Viewer.Click
        Call Add_ActionLog("Open Viewer", True)
        ' Each click builds a new instance, so several viewers can be open at once.
        Dim m As New Frm_Veiwer
        m.MdiParent = Me
        m.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Unlike log entries, the clock shows the year and seconds.
        Me.TimeStatus.Text = Now.ToString("dd/MMM/yyyy hh:mm:ss tt")
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Call Add_ActionLog("Open Tester", True)
        Dim m As New Frm_Tester()
        m.MdiParent = Me
        m.Show()
    End Sub

    Private Sub Menu_Edit_Transitions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit_Transitions.Click
        Call Add_ActionLog("Open Transition Editor", True)
        Dim m As New Frm_Transitions_Edit()
        m.MdiParent = Me
        m.Show()
    End Sub
End Class
