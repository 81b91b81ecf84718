' Each test makes the main window as the program's start does, and shows it.
Public Class ProxyCheckFormTests
    Implements IDisposable

    ''' <summary>
    ''' Start inherits the application class so the test can reach its protected OnCreateMainForm
    ''' and MainForm, building the window the way the program's start does.
    ''' </summary>
    Private Class Start
        Inherits Global.ProxyChecker.My.MyApplication

        Function MainWindow() As ProxyCheckForm
            OnCreateMainForm()
            ' CType throws if the main form created by OnCreateMainForm is not a ProxyCheckForm.
            Return CType(MainForm, ProxyCheckForm)
        End Function
    End Class

    ''' <summary>
    ''' xUnit makes a new instance of the test class for each test, so every test gets its own fresh
    ''' form and list contents never carry over between tests.
    ''' </summary>
    Private ReadOnly form As ProxyCheckForm = New Start().MainWindow()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls Dispose after each test, releasing that test's form.
        form.Dispose()
    End Sub

    ' Closes the message box that the click opens; returns how many it closed.
    Private Function ClickAndCloseMessage(button As Button) As Integer
        Dim closed = 0
        ' A WinForms timer ticks only while a message loop runs, which the modal message box
        ' provides during PerformClick.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    ' Each tick closes every open window except the test's form.
                                    ' ToList copies the set first, because closing a form changes
                                    ' Application.OpenForms during the loop.
                                    For Each other In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                        other.Close()
                                        closed += 1
                                    Next
                                End Sub
        closer.Start()
        button.PerformClick()
        ' Once PerformClick returns, disposing the timer stops further ticks, so closed counts
        ' windows from this click only; one message box gives 1.
        closer.Dispose()
        Return closed
    End Function

    <Fact>
    Public Sub StartOpensTheFormWithLogoAndControls()
        Assert.Equal(New Size(319, 50), form.PictureBox1.Image.Size)
        Assert.True(form.Controls.Contains(form.HttpOption) AndAlso form.Controls.Contains(form.socks4_bu) AndAlso form.Controls.Contains(form.socks5_bu))
        Assert.Equal(10000, form.TrackBar1.Maximum)
    End Sub

    ' Raises an event the way the control itself does, through its protected On method.
    Private Shared Sub Raise(control As Control, onMethod As String, e As EventArgs)
        ' NonPublic with Instance lets GetMethod find the protected On method. If the name is
        ' wrong, GetMethod returns Nothing and the Invoke call fails.
        control.GetType().GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Private Function ListCounts() As Integer()
        Return {form.ComboBox1.Items.Count, form.ComboBox2.Items.Count, form.ComboBox3.Items.Count}
    End Function

    <Fact>
    Public Sub HttpChoiceFillsTheThreeListsAndUncheckingClearsThem()
        form.HttpOption.Checked = True
        Assert.Equal({46, 4, 3}, ListCounts())
        form.HttpOption.Checked = False
        Assert.Equal({0, 0, 0}, ListCounts())
    End Sub

    <Fact>
    Public Sub Socks4ChoiceFillsTheFirstListAndLeavingItEnablesTheOthers()
        form.HttpOption.Checked = True
        form.socks4_bu.Checked = True
        Assert.Equal({78, 0, 0}, ListCounts())
        Assert.False(form.ComboBox2.Enabled Or form.ComboBox3.Enabled)
        ' The test leaves socks4 by choosing HTTP again. The lists refill to the HTTP counts, and
        ' the second and third lists become enabled again.
        form.HttpOption.Checked = True
        Assert.Equal({46, 4, 3}, ListCounts())
        Assert.True(form.ComboBox2.Enabled And form.ComboBox3.Enabled)
    End Sub

    <Fact>
    Public Sub Socks5ChoiceFillsTheFirstListAndUncheckingClearsIt()
        form.socks5_bu.Checked = True
        Assert.Equal({10, 0, 0}, ListCounts())
        Assert.False(form.ComboBox2.Enabled Or form.ComboBox3.Enabled)
        form.socks5_bu.Checked = False
        Assert.Equal({0, 0, 0}, ListCounts())
        Assert.True(form.ComboBox2.Enabled And form.ComboBox3.Enabled)
    End Sub

    <Fact>
    Public Sub SliderScrollWritesTheTimeout()
        form.TrackBar1.Value = 2500
        ' Setting Value alone does not raise Scroll, so the test raises OnScroll itself.
        Raise(form.TrackBar1, "OnScroll", EventArgs.Empty)
        Assert.Equal("2500", form.prox_timeout.Text)
    End Sub

    <Fact>
    Public Sub ListsTakeNoTypedText()
        For Each list In {form.ComboBox1, form.ComboBox2, form.ComboBox3}
            Dim typed As New KeyPressEventArgs("x"c)
            Raise(list, "OnKeyPress", typed)
            ' Handled set to True means the list swallowed the key, so no text was typed.
            Assert.True(typed.Handled)
        Next
    End Sub

    <Fact>
    Public Sub FetchSavesTheListUnderSource()
        Dim home = Environment.CurrentDirectory
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Dim work = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Try
            ' From here on, relative paths such as dele.txt and source resolve inside the fresh
            ' temp folder.
            Environment.CurrentDirectory = work
            ' A short date with slashes must not make folders of the time.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            File.WriteAllLines("dele.txt", {"proxy1:8080", "proxy2:3128"})
            form.socks4_bu.Checked = True
            ' Index 1 picks the second entry of the socks4 list.
            form.ComboBox1.SelectedIndex = 1
            Assert.Equal(1, ClickAndCloseMessage(form.Button2))
            Dim saved = Directory.GetFiles("source", "*.txt", SearchOption.AllDirectories)
            Assert.Single(saved)
            ' The single saved file must sit in one folder directly under source, not in deeper
            ' folders.
            Assert.Equal(Directory.GetDirectories("source").Single(), Path.GetDirectoryName(saved(0)))
            ' The saved text equals dele.txt plus one trailing newline.
            Assert.Equal(File.ReadAllText("dele.txt") & Environment.NewLine, File.ReadAllText(saved(0)))
        Finally
            ' Culture and working folder are restored before the recursive delete, so later tests
            ' run unaffected.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Environment.CurrentDirectory = home
            Directory.Delete(work, True)
        End Try
    End Sub

    <Fact>
    Public Sub Button1ShowsItsMessage()
        ' Exactly one message window is expected to open and be closed.
        Assert.Equal(1, ClickAndCloseMessage(form.Button1))
    End Sub
End Class
