Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program as its start runs it: My.MyApplication.Main on a UI thread of its own, with Form1 as
' the default instance that OnCreateMainForm makes, in the Japanese culture the program is made for
' (its comment check rests on code page 932). The test thread drives it through the menus and
' answers its dialogs and message boxes as a user would.
Public Class App
    Implements IDisposable

    Public Shared ReadOnly Folder As String = Path.GetDirectoryName(GetType(IRREMO_VB.Form1).Assembly.Location)
    Public Shared ReadOnly DatFile As String = Path.Combine(Folder, "IRREMO.dat")
    Public ReadOnly Main As IRREMO_VB.Form1
    Private ReadOnly ui As Thread

    ' datLines: the lines IRREMO.dat holds before the start; Nothing leaves the file as it is.
    Public Sub New(Optional ByVal datLines As String() = Nothing)
        If datLines IsNot Nothing Then File.WriteAllLines(DatFile, datLines)
        ui = New Thread(Sub() IRREMO_VB.My.MyApplication.Main(New String() {}))
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        ui.Start()
        Main = WaitFor(Function() Application.OpenForms.OfType(Of IRREMO_VB.Form1)().FirstOrDefault(AddressOf Shown))
    End Sub

    ' Mono makes a form visible before its Load has run and runs invoked calls meanwhile, so a form
    ' counts as open once it has raised Shown.
    Public Shared Function Shown(ByVal f As Form) As Boolean
        Return f.Visible AndAlso CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    Public Shared Function WaitFor(Of T)(ByVal found As Func(Of T), Optional ByVal seconds As Integer = 20) As T
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        Do
            Dim result As T = found()
            If Not IsNothing(result) AndAlso Not result.Equals(False) Then Return result
            If Date.Now > limit Then Throw New TimeoutException()
            Thread.Sleep(20)
        Loop
    End Function

    ' Runs on the UI thread and waits for it.
    Public Function [Get](Of T)(ByVal f As Func(Of T)) As T
        Return DirectCast(Main.Invoke(f), T)
    End Function

    ' Waits until f, run on the UI thread, gives something other than Nothing or False.
    Public Function Eventually(Of T)(ByVal f As Func(Of T), Optional ByVal seconds As Integer = 20) As T
        Return WaitFor(Function() [Get](f), seconds)
    End Function

    Public Sub [Do](ByVal a As Action)
        Main.Invoke(a)
    End Sub

    ' Chooses a menu item or button without waiting, as it may open a modal dialog.
    Public Sub Click(ByVal item As Object)
        Main.BeginInvoke(New Action(Sub() item.PerformClick()))
    End Sub

    Public Function Dialog(Of T As Form)() As T
        Return WaitFor(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(AddressOf Shown))
    End Function

    ' The open message box, if any; Text gives its text and Answer closes it with a button's result.
    Public Shared Function OpenMessage() As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso Shown(f))
    End Function

    Public Function Message() As Form
        Return WaitFor(AddressOf OpenMessage)
    End Function

    Public Shared Function Text(ByVal box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    Public Shared Sub Answer(ByVal box As Form, ByVal result As DialogResult)
        box.Invoke(New Action(Sub() box.DialogResult = result))
        WaitFor(Function() Not box.Visible)
    End Sub

    ' Presses a dialog's button and waits for the dialog to close.
    Public Shared Sub Press(ByVal button As Button)
        button.BeginInvoke(New Action(Sub() button.PerformClick()))
        WaitFor(Function() Not button.FindForm().Visible)
    End Sub

    ' Chooses a menu item that shows a file dialog, which starts in the file's folder, types the path
    ' into its file name box and presses its Open or Save button.
    Public Sub ChooseFile(ByVal item As ToolStripItem, ByVal dialog As FileDialog, ByVal path As String)
        [Do](Sub() dialog.InitialDirectory = IO.Path.GetDirectoryName(path))
        Click(item)
        Dim box As ComboBox = Field(dialog, "fileNameComboBox")
        Dim button As Button = Field(dialog, "openSaveButton")
        WaitFor(Function() Shown(box.FindForm()))
        box.BeginInvoke(New Action(Sub()
                                       box.Text = path
                                       button.PerformClick()
                                   End Sub))
        WaitFor(Function() Not box.Visible)
    End Sub

    Private Shared Function Field(ByVal dialog As FileDialog, ByVal name As String) As Object
        Return GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
    End Function

    ' Closes the main window, answering Yes if it asks about unsaved edits, and waits until it is
    ' gone. Mono's message loop at times outlives its closed main window, so the thread may stay.
    Public Sub Dispose() Implements IDisposable.Dispose
        Main.BeginInvoke(New Action(Sub() Main.Close()))
        Dim limit As Date = Date.Now.AddSeconds(20)
        Do Until ui.Join(50) OrElse Main.IsDisposed OrElse Date.Now > limit
            Dim box As Form = OpenMessage()
            If box IsNot Nothing Then Answer(box, DialogResult.Yes)
        Loop
        If ui.IsAlive AndAlso Not Main.IsDisposed Then Throw New TimeoutException("The program did not close.")
    End Sub

End Class
