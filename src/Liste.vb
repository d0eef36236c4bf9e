' Designer-generated partial form that declares the text columns of a data grid and holds the
' settings for printing it: column widths, cell padding, colours, gridline and auto-size flags,
' page and print widths, and a print document with its preview dialog. The constructor runs
' InitializeComponent, and Dispose releases the designer's component container before the base
' form's own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Liste
   Inherits System.Windows.Forms.Form

   'Wird vom Windows Form-Designer benötigt.
   Private components As System.ComponentModel.IContainer

   ''' <summary>
   ''' Each column is held WithEvents, so handlers elsewhere in the class can attach to it with a
   ''' Handles clause.
   ''' </summary>
   Friend WithEvents Pin As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents Hex10 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents IK3_10 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents IK3 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents IK2_10 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents IK2 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents ZK_16 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents ZK As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents ZXUA As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents SV_SI As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents Hex8 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents HTS As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents Dorma As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents W34 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents W32 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents W26 As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents TM As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents ISMC As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents MSBMC As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents LSBMC As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents ISMD As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents MSBMD As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents LSBMD As System.Windows.Forms.DataGridViewTextBoxColumn

   ''' <summary>
   ''' The list starts empty and has to be filled before any code indexes it by column.
   ''' </summary>
   Public SpaltenBreiten As New List(Of Integer) 'Liste aller Spaltenbreiten InCM
   Public TextHöhe As Integer
   Public DruckSpalte As Integer
   Public DruckZeile As Integer
   Public DGVSpaltenIndex As Integer
   Public DGVZeilenIndex As Integer
   Public DGVDruckbreite As Integer
   Public ZellPadding As Integer = 5 'Abstand in Pixel z.B. 5
   Public HeaderColor As System.Drawing.Color = Color.LightGray
   Public RowColor As System.Drawing.Color = Color.White
   Public RowColorAlternate As System.Drawing.Color = Color.LightGoldenrodYellow
   Public HZentrieren As Boolean
   Public Zellenfärber As Boolean
   ''' <summary>
   ''' By default gridlines are printed and column widths are not sized automatically.
   ''' </summary>
   Public DruckeGitternetzlinien As Boolean = True
   Public SpaltenAutoSize As Boolean = False
   ''' <summary>
   ''' Declared WithEvents so that a PrintPage handler can use Handles PrintDoc; the instance exists
   ''' as soon as the form is constructed.
   ''' </summary>
   Public WithEvents PrintDoc As New Drawing.Printing.PrintDocument
   Public PrintPrev As New PrintPreviewDialog() 'Wir brauchens für die Vorschau
   ''' <summary>
   ''' 2.54 is the number of centimetres in one inch, so for example 3 inches times this factor
   ''' gives 7.62 centimetres.
   ''' </summary>
   Public ZollFaktor As Double = 2.54 'Zoll
   Public Seitenbreite As Integer 'Die Gesamte Breite incl. Rand
   Public Druckbereich As Integer
   Public Druckbreite As Integer
   Public Trenner As String
   Public revString As String 'Umwandlung von Hex (String) to String
   Public Tester As String
   Public FileName As String
   Public FileDir As String
   Private txttrenn As String = ""

   ''' <summary>
   ''' Field initializers such as ZellPadding and the colours have already run when
   ''' InitializeComponent is called here.
   ''' </summary>
   Public Sub New()
      InitializeComponent()
   End Sub

   'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      ' The Finally block makes sure the base form is disposed even if disposing the components
      ' throws.
      Try
         ' Components are released only on an explicit Dispose call, not during finalization, and
         ' only if a container was created.
         If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
         End If
      Finally
         MyBase.Dispose(disposing)
      End Try
   End Sub

End Class
