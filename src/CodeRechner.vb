<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CodeRechner
    Inherits System.Windows.Forms.Form

    Public Aktive_Form As String

    Public xlVerDec As Decimal
    Public xlIsInst As Boolean

    Public wwwTester As Integer


    Public Meldung As String
    Public Titel As String
    ''' <summary>
    ''' Typ and Schaltfläche are Decimal, so any API parameter typed as an enum or Integer needs a
    ''' conversion from them.
    ''' </summary>
    Public Typ As Decimal
    Public Schaltfläche As Decimal


    ''' <summary>
    ''' Decimal fields start at 0, so a count or timer value read before it is set is 0, not
    ''' Nothing.
    ''' </summary>
    Private liz As Decimal
    Private iTimer As Decimal
    Private itim As Decimal
    Private ComBox2Sel As String
    Private LD As String
    Public StandardEM As String
    Public StandardMC As String
    Public StandardMD As String
    Private toktok As String
    Private im As String
    Private t As String
    Private er As String
    Private dater As Decimal
    Private anzahltage As Decimal
    Private inst As Date
    Private ende As Date
    Private Manipulator As Decimal
    Private Messagefiller1 As String
    Private Messagefiller2 As String
    Private Messagefiller3 As String
    Private ver1 As String
    Private verWWW As Decimal
    Private verMe As Decimal
    Private verMeInfo As String
    Private ver21 As Decimal
    Private ver22 As Decimal
    Private ver23 As Decimal
    Private ver24 As Decimal


    Private components As System.ComponentModel.IContainer

    Friend WithEvents UpdateMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NachUpdateSuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxHTS As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CBHTS As System.Windows.Forms.CheckBox
    Friend WithEvents CBISMC As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxISMC As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CBZXUA As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBoxZXUA As System.Windows.Forms.TextBox
    Friend WithEvents HomepageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadseiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelKurzeVariante As System.Windows.Forms.Label
    Friend WithEvents CBIK2x As System.Windows.Forms.CheckBox
    Friend WithEvents CBIK3x As System.Windows.Forms.CheckBox
    Friend WithEvents CBZKx As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents TextBoxZKx As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIK3x As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxIK2x As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like Timer1, this timer raises Tick on the UI thread and stays idle until Enabled is True or
    ''' Start is called.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ButtonListeLöschen As System.Windows.Forms.Button
    Friend WithEvents CBPinX As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonLöschenPin As System.Windows.Forms.Button
    Friend WithEvents TextBoxPin As System.Windows.Forms.TextBox
    Friend WithEvents LabelPin As System.Windows.Forms.Label
    Friend WithEvents LabelGenerator As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownGen As System.Windows.Forms.NumericUpDown
    Friend WithEvents CB_Pin_Gen As System.Windows.Forms.ComboBox
    Friend WithEvents CBGerade As System.Windows.Forms.CheckBox
    Friend WithEvents LabelGerade As System.Windows.Forms.Label
    Friend WithEvents BT_Pin As System.Windows.Forms.Button
    Friend WithEvents Counter As System.Windows.Forms.Label
    Friend WithEvents ExternImportierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelSV_Minus As System.Windows.Forms.Label
    Friend WithEvents CBSV_Minus As System.Windows.Forms.CheckBox
    Friend WithEvents CBSV_SI As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSV_SI As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDummi As System.Windows.Forms.TextBox
    Friend WithEvents ExternImportMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents TextBoxNr As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2Code As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1Leser As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so its handler must not touch the form's controls.
    ''' ProgressChanged and RunWorkerCompleted are raised on the thread that called RunWorkerAsync,
    ''' which is the UI thread when the form starts the worker.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

End Class
