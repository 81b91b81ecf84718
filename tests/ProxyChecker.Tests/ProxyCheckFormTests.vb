' Each test makes the main window as the program's start does, and shows it.
Public Class ProxyCheckFormTests
    Implements IDisposable

    Private Class Start
        Inherits Global.ProxyChecker.My.MyApplication

        Function MainWindow() As ProxyCheckForm
            OnCreateMainForm()
            Return CType(MainForm, ProxyCheckForm)
        End Function
    End Class

    Private ReadOnly form As ProxyCheckForm = New Start().MainWindow()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Closes the message box that the click opens; returns how many it closed.
    Private Function ClickAndCloseMessage(button As Button) As Integer
        Dim closed = 0
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each other In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                        other.Close()
                                        closed += 1
                                    Next
                                End Sub
        closer.Start()
        button.PerformClick()
        closer.Dispose()
        Return closed
    End Function

    <Fact>
    Public Sub StartOpensTheFormWithLogoAndControls()
        Assert.Equal(New Size(319, 50), form.PictureBox1.Image.Size)
        Assert.True(form.Controls.Contains(form.HttpOption) AndAlso form.Controls.Contains(form.socks4_bu) AndAlso form.Controls.Contains(form.socks5_bu))
        Assert.Equal(10000, form.TrackBar1.Maximum)
    End Sub

    <Fact>
    Public Sub FetchSavesTheListUnderSource()
        Dim home = Environment.CurrentDirectory
        Dim work = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Try
            Environment.CurrentDirectory = work
            File.WriteAllLines("dele.txt", {"proxy1:8080", "proxy2:3128"})
            form.socks4_bu.Checked = True
            form.ComboBox1.SelectedIndex = 1
            Assert.Equal(1, ClickAndCloseMessage(form.Button2))
            Dim saved = Directory.GetFiles("source", "*.txt", SearchOption.AllDirectories)
            Assert.Single(saved)
            Assert.Equal(File.ReadAllText("dele.txt") & Environment.NewLine, File.ReadAllText(saved(0)))
        Finally
            Environment.CurrentDirectory = home
            Directory.Delete(work, True)
        End Try
    End Sub
End Class
