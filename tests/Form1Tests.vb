Imports System.Reflection
Imports WindowsApplication1
Imports Xunit

' Each test drives Form1 as the start builds it, with the engine stand-in and the upload site replacement
' (served here on the port of http_proxy).
Public Class Form1Tests
    Implements IDisposable
    ''' <summary>
    ''' The startup form, built fresh for each test by the constructor, since xUnit makes a new
    ''' instance of the class for every test.
    ''' </summary>
    Private ReadOnly Form As Form1

    Shared Sub New()
        ' Starts the upload site replacement once, on the port of the http_proxy address, so that
        ' requests the engine sends through the proxy reach it. The sleep gives the listener time
        ' to start before the first test.
        Dim site As New Threading.Thread(Sub() Global.Site.Main({CStr(New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port)}))
        ' A background thread, so that the site's endless accept loop does not keep the test
        ' process alive.
        site.IsBackground = True
        site.Start()
        Threading.Thread.Sleep(500)
    End Sub

    Sub New()
        Dim app As New WindowsApplication1.My.MyApplication, flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' Builds Form1 the way the application start does, by invoking the protected
        ' OnCreateMainForm and reading the protected MainForm through reflection.
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Form = app.GetType().GetProperty("MainForm", flags).GetValue(app)
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Copies OpenForms to an array first, because disposing a form removes it from that
        ' collection; this also disposes windows that a test left open.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
    End Sub

    Private Shared Sub Raise(ByVal control As Control, ByVal name As String, ByVal e As EventArgs)
        ' Calls a protected On… method of Control by name, raising the event as the control itself
        ' would, without a real mouse or window message.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Private Shared Sub Click(ByVal control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ' Runs action on the next modal window (a message box or a file dialog) once it is open; a file dialog once
    ' it lists its folder, as Mono's listing thread fails when the dialog closes before it ends.
    Private Shared Sub Answer(ByVal action As Action(Of Form))
        ' A WinForms Timer ticks on the UI thread, so it keeps firing inside the modal loop of a
        ' dialog or message box while the test's click call is still blocked.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       ' All is true for a form with no ListView, so a message box
                                       ' is answered on the first tick it is open. A file dialog
                                       ' waits until each of its list views has items. The timer
                                       ' stops before action runs, so the action runs once.
                                       If f.Modal AndAlso f.Controls.OfType(Of ListView).All(Function(l) l.Items.Count > 0) Then timer.Stop() : action(f) : Return
                                   Next
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub StartOpensTheThemedWindow()
        Assert.True(Form.Visible)
        Assert.Equal(FormBorderStyle.None, Form.FormBorderStyle)
        Assert.Equal(Color.Fuchsia, Form.TransparencyKey)
    End Sub

    <Fact>
    Public Sub TopButtonsCloseAndMinimize()
        Click(Form.SytarixTopButton2)
        ' Pumps messages for about a second so that the minimize has taken effect before the state
        ' is checked.
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal(FormWindowState.Minimized, Form.WindowState)
        Click(Form.SytarixTopButton1)
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub DragOnTheTitleStripMovesTheWindow()
        Dim start As Point = Form.Location
        ' A press at y=100 lies below the 33-pixel strip and must not move the form. The press at
        ' y=10 starts a drag, and the move to (40,25) shifts the form by (30,15).
        For Each y As Integer In {100, 10}
            Raise(Form.SytarixTheme1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, y, 0))
            Raise(Form.SytarixTheme1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, y + 15, 0))
            Raise(Form.SytarixTheme1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, y + 15, 0))
        Next
        Assert.Equal(start + New Size(30, 15), Form.Location)
    End Sub

    <Fact>
    Public Sub CopyPutsTheLinkOnTheClipboard()
        Form.TextBox1.Text = "http://www.multiupload.com/abc123"
        Click(Form.SytarixButton4)
        Assert.Equal("http://www.multiupload.com/abc123", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub FullLinksShowsTheNineMirrors()
        Form.TextBox1.Text = "http://www.multiupload.com/abc123"
        Click(Form.SytarixButton5)
        ' Single also checks that Full Links opened exactly one Form3.
        Dim links As Form3 = Application.OpenForms.OfType(Of Form3).Single()
        Dim codes As String() = {"MU", "UK", "UH", "DF", "HF", "ZS", "FC", "FS", "WU"}
        ' Compares in Controls order, TextBox18 to TextBox10, against each mirror code put before
        ' the id.
        Assert.Equal(codes.Select(Function(c) "http://www.multiupload.com/" & c & "_abc123"), links.Controls.Cast(Of Control).Select(Function(c) c.Text))
    End Sub

    <Fact>
    Public Sub FullLinksWithoutALinkAsksForOne()
        Dim message As String = Nothing
        ' Registered before the click, because the message box blocks the click call until the
        ' timer closes it; the text is read from the box form's private msgbox_text field.
        Answer(Sub(box)
                   message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                   box.Close()
               End Sub)
        Click(Form.SytarixButton5)
        Assert.Equal("Please Grab a Valid Link!", message)
        Assert.Empty(Application.OpenForms.OfType(Of Form3))
    End Sub

    ' A cancelled file dialog (after which Mono reloads the page) leaves Browse working, and the answer page
    ' takes a second file.
    <Fact>
    Public Sub BrowseUploadAndGetLinkUploadEachChosenFile()
        ' The first Browse is cancelled; per the comment above, the page is reloaded then, and
        ' later Browse clicks must still work.
        Answer(Sub(dialog) dialog.Close())
        Click(Form.SytarixButton1)
        ' The first file holds a CR LF pair, a 255 byte and trailing dashes, which the multipart
        ' parsing has to keep intact. The second file is a single byte, uploaded from the answer
        ' page left by the first.
        For Each bytes As Byte() In {New Byte() {0, 1, 13, 10, 255, 45, 45}, New Byte() {2}}
            Dim file As String = IO.Path.GetTempFileName(), link As String = Form.TextBox1.Text
            IO.File.WriteAllBytes(file, bytes)
            Answer(Sub(dialog)
                       ' Typing the path into the editable combo box and pressing Open chooses the
                       ' file.
                       dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                       dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                   End Sub)
            ' Browse, Upload and Get Link in turn, ending with the answer page's link in TextBox1.
            Click(Form.SytarixButton1)
            Click(Form.SytarixButton2)
            Click(Form.SytarixButton3)
            ' A new link each round shows that the second upload got its own id rather than the
            ' first link being kept.
            Assert.NotEqual(link, Form.TextBox1.Text)
            Assert.StartsWith("http://www.multiupload.com/", Form.TextBox1.Text)
            ' Downloading the link must give back exactly the bytes that were chosen.
            Assert.Equal(bytes, New Net.WebClient().DownloadData(Form.TextBox1.Text))
        Next
    End Sub

    <Fact>
    Public Sub GetLinkWithoutALinkOnThePageKeepsTheText()
        ' With no link on the page, Get Link must leave TextBox1 as it was.
        Form.TextBox1.Text = "kept"
        Click(Form.SytarixButton3)
        Assert.Equal("kept", Form.TextBox1.Text)
    End Sub
End Class
