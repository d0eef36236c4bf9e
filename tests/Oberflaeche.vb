Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test code on one UI thread with a message loop, as the program does, and answers the
''' program's message boxes, input boxes and file dialogs the way a user would, and closes a
''' print preview.
''' </summary>
Public Module Oberflaeche
    Private ReadOnly Gestartet As New ManualResetEvent(False)
    Private Vermittler As Control
    Private Waechter As System.Windows.Forms.Timer

    ''' <summary>Texts of the message boxes shown so far ("Titel: Meldung").</summary>
    Public ReadOnly Meldungen As New List(Of String)
    ''' <summary>The message boxes shown while the program started.</summary>
    Public ReadOnly Startmeldungen As New List(Of String)
    ''' <summary>Answers for the next message boxes, in order; without one, OK or Yes is pressed.</summary>
    Public ReadOnly Antworten As New Queue(Of DialogResult)
    ''' <summary>Texts typed into the next input boxes, in order.</summary>
    Public ReadOnly Eingaben As New Queue(Of String)
    ''' <summary>File names entered into the next file dialogs, in order.</summary>
    Public ReadOnly Dateinamen As New Queue(Of String)

    Friend ReadOnly Property Forms As Code_Rechner.My.MyProject.MyForms
        Get
            Return Code_Rechner.My.MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property Einstellungen As Code_Rechner.My.MySettings
        Get
            Return Code_Rechner.My.MySettings.Default
        End Get
    End Property

    Public Sub Run(Aktion As Action)
        Starten()
        Vermittler.Invoke(Aktion)
    End Sub

    Public Function Run(Of T)(Abfrage As Func(Of T)) As T
        Starten()
        Return CType(Vermittler.Invoke(Abfrage), T)
    End Function

    ''' <summary>Raises a control's Click (or DoubleClick) as a mouse click does.</summary>
    Public Sub Klicken(Element As Control, Optional Doppelt As Boolean = False)
        Auslösen(Element, If(Doppelt, "OnDoubleClick", "OnClick"))
    End Sub

    ''' <summary>Raises an event of a control through its On... method, e.g. "OnDropDownClosed".</summary>
    Public Sub Auslösen(Element As Control, Methode As String)
        Element.GetType().GetMethod(Methode, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(Element, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks into a control's place on the screen and types the text there with real keys (xdotool).</summary>
    Public Sub Tippen(Element As Control, Text As String)
        Dim Stelle As Point = Run(Function() Element.PointToScreen(New Point(5, Element.Height \ 2)))
        Process.Start("xdotool", $"mousemove {Stelle.X} {Stelle.Y} click 1 sleep 0.3 type --delay 20 {Text}").WaitForExit()
        Thread.Sleep(500)
    End Sub

    ''' <summary>Starts the main window as the program does, once for all tests.</summary>
    Public Sub ProgrammStarten()
        Run(Sub()
                If Forms.CodeRechner.Visible Then Return
                Forms.CodeRechner.Show()
                Application.DoEvents()
                Startmeldungen.AddRange(Meldungen)
            End Sub)
    End Sub

    Private Sub Starten()
        SyncLock Gestartet
            If Vermittler IsNot Nothing Then Return
            Dim Faden As New Thread(Sub()
                                        Vermittler = New Control()
                                        Vermittler.CreateControl()
                                        Waechter = New System.Windows.Forms.Timer With {.Interval = 50}
                                        AddHandler Waechter.Tick, AddressOf Antworten_Tick
                                        Waechter.Start()
                                        Gestartet.Set()
                                        Application.Run()
                                    End Sub)
            Faden.SetApartmentState(ApartmentState.STA)
            Faden.IsBackground = True
            Faden.Start()
            Gestartet.WaitOne()
        End SyncLock
    End Sub

    Private Function Feld(Objekt As Object, Name As String) As Object
        Dim Typ As Type = Objekt.GetType()
        While Typ IsNot Nothing
            Dim F As FieldInfo = Typ.GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance)
            If F IsNot Nothing Then Return F.GetValue(Objekt)
            Typ = Typ.BaseType
        End While
        Return Nothing
    End Function

    Private Sub Antworten_Tick(sender As Object, e As EventArgs)
        For Each Fenster As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not Fenster.Visible Then Continue For
            Dim Typname As String = Fenster.GetType().FullName
            If Typname.EndsWith("MessageBoxForm") Then
                Meldungen.Add(Fenster.Text & ": " & CStr(Feld(Fenster, "msgbox_text")))
                Dim Knoepfe As MessageBoxButtons = CType(Feld(Fenster, "msgbox_buttons"), MessageBoxButtons)
                Dim Standard As DialogResult = If(Knoepfe = MessageBoxButtons.YesNo Or Knoepfe = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
                Fenster.DialogResult = If(Antworten.Count > 0, Antworten.Dequeue(), Standard)
            ElseIf Fenster.GetType() Is GetType(Form) AndAlso Fenster.Controls.OfType(Of TextBox)().Any() Then
                ' The input box of the Visual Basic runtime is a plain form with a text box.
                Fenster.Controls.OfType(Of TextBox)().First().Text = If(Eingaben.Count > 0, Eingaben.Dequeue(), "")
                Fenster.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
            ElseIf TypeOf Fenster Is PrintPreviewDialog Then
                ' Closed once it has made its pages, as a user closes it after looking at them.
                If Feld(CType(Fenster, PrintPreviewDialog).PrintPreviewControl, "page_infos") IsNot Nothing Then Fenster.Close()
            ElseIf Dateinamen.Count > 0 AndAlso Feld(Fenster, "owner") IsNot Nothing AndAlso TypeOf Feld(Fenster, "owner") Is FileDialog Then
                Dim Dialog As FileDialog = CType(Feld(Fenster, "owner"), FileDialog)
                CType(Feld(Dialog, "fileNameComboBox"), ComboBox).Text = Dateinamen.Dequeue()
                CType(Feld(Dialog, "openSaveButton"), Button).PerformClick()
            End If
        Next
    End Sub
End Module
