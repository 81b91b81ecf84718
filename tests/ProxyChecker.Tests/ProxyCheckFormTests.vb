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

    <Fact>
    Public Sub StartOpensTheFormWithLogoAndControls()
        Assert.Equal(New Size(319, 50), form.PictureBox1.Image.Size)
        Assert.True(form.Controls.Contains(form.HttpOption) AndAlso form.Controls.Contains(form.socks4_bu) AndAlso form.Controls.Contains(form.socks5_bu))
        Assert.Equal(10000, form.TrackBar1.Maximum)
    End Sub
End Class
