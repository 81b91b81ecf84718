' Lets the user pick one of three connection types, fills the three selection lists to match,
' reads a timeout from a slider, then downloads text over HTTP and saves it to a timestamped file.
' The three CheckedChanged handlers share ComboBox1, ComboBox2 and ComboBox3 as common state: each
' handler adds items when its option is checked and clears all three lists when it is unchecked.
' Button2_Click reads the checked option, TrackBar1.Value and the ComboBox1 selection to build
' both the request and the output path. The KeyPress handlers limit the combo boxes to choosing
' from their lists. An option and a ComboBox1 item must be chosen before Button2 is clicked.
Imports System.IO
Imports System.Threading

Public Class ProxyCheckForm
    ''' <summary>
    ''' Mirrors the slider position into the prox_timeout label for display. Button2_Click reads
    ''' TrackBar1.Value directly, not this text, so the label only shows the value and never feeds
    ''' it back.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        prox_timeout.Text = TrackBar1.Value.ToString()
    End Sub

    ''' <summary>
    ''' Runs entirely on the UI thread, so the synchronous download and the two 500 ms sleeps freeze
    ''' the form for the download time plus about one second.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim web As String = Nothing
        ' The first checked option in this order decides web. If none is checked, web stays
        ' Nothing, and String.Format renders Nothing as empty text, so the folder name would then
        ' begin with "_".
        If HttpOption.Checked = True Then
            web = StringDecoder.DecodeString("lŷɶͱ")
        ElseIf socks4_bu.Checked = True Then
            web = "file.php?s.php?type=socks4&timeout"
        ElseIf socks5_bu.Checked = True Then
            web = "file.php?s.php?type=socks5&timeout"
        End If
        Dim WebClient = New Net.WebClient
        ' If DownloadString throws, the exception leaves the handler here, before any folder, file
        ' or message is produced.
        Dim data As String = WebClient.DownloadString(String.Format("dele.txt", web, TrackBar1.Value, ComboBox1.SelectedItem, ComboBox3.SelectedItem, ComboBox2.SelectedItem))
        WebClient.Dispose()
        Threading.Thread.Sleep(500)
        Dim time As String
        ' DateTime.Now.ToString() follows the current culture, so the characters it contains vary
        ' by machine; the replacements below rewrite some of them so the timestamp can serve as a
        ' file name.
        time = DateTime.Now.ToString()
        time = time.Replace(StringDecoder.DecodeString(":"), StringDecoder.DecodeString(","))
        ' "/" is a path separator, so leaving it in would split the timestamp into nested folders;
        ' a date part "a/b" becomes "a-b" and the timestamp stays one file name.
        time = time.Replace("/", "-")
        ' For example, with web set to w, the slider at 10 and item Y selected, this gives
        ' "source/w_10_Y_serv_di/<time>.txt", relative to the current working directory.
        ' ComboBox1.SelectedItem must be set, because calling ToString on Nothing throws a
        ' NullReferenceException.
        Dim saved As String = String.Format("source/{0}_{1}_{2}_serv_di/{3}.txt", web, TrackBar1.Value.ToString(), ComboBox1.SelectedItem.ToString(), time)
        ' File.AppendText does not create missing folders, so both "source" and the per-option
        ' subfolder are created first; CreateDirectory does nothing when they already exist.
        Directory.CreateDirectory(Path.GetDirectoryName(saved))
        ' AppendText creates the file or appends to it, so two clicks that produce the same
        ' timestamp string and settings add to one file instead of replacing it.
        Using sw As IO.StreamWriter = File.AppendText(saved)
            sw.WriteLine(data)
        End Using
        Threading.Thread.Sleep(500)
        ' Shown only after the Using block has closed the file, so the data is already on disk
        ' when the message appears.
        MessageBox.Show(StringDecoder.DecodeString("BŪɪͦТԠ"), "")
    End Sub


    ''' <summary>
    ''' Adds 78 entries to ComboBox1 and disables the other two lists. Items.Add only appends, so
    ''' the list starts clean only if an earlier uncheck, in this handler or another, has already
    ''' cleared it. If a check runs before the previous option's uncheck, the later clear erases the
    ''' new entries.
    ''' </summary>
    Private Sub socks4_bu_CheckedChanged(sender As Object, e As EventArgs) Handles socks4_bu.CheckedChanged
        If socks4_bu.Checked = True Then
            ComboBox1.Items.Add(StringDecoder.DecodeString("BŮɭ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Cń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Cō"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("CŌ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Cœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Cŕ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("CŔ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("@Ņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("@ņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("@Ŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("@œ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("@Ŗ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aŀ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aŉ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aō"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("AŌ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("AŎ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aś"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Fń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Gł"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("GŒ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Dœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("EŃ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Eœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Eŕ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("JŊ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Jŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Jœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("JŔ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("KŅ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Kŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("KŐ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Kœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Kŕ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Iń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Iŉ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Iœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Iś"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("NŃ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Nŗ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("NŘ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("OŅ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("OŌ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Oŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("OŔ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Oŗ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("OŖ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Oř"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("OŘ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Oś"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Lņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Lō"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("LŎ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Lő"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Rŀ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Rń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Rŉ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("RŪ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Rō"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Rœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("RŒ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Rŕ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("RŘ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("PŎ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("PŔ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Qń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Qņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("QŊ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Vŉ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Vœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("VŖ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Wŀ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Wņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("WŒ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Tń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Tŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Xŀ"))
            ComboBox2.Enabled = False
            ComboBox3.Enabled = False
        Else
            ' Clearing all three lists also removes items that another option's handler added.
            ' ComboBox2 and ComboBox3 are enabled again so the HTTP option can use them.
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox2.Enabled = True
            ComboBox3.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Follows the same add-or-clear pattern as the socks4 handler, but with 10 entries. Its first
    ''' entry uses the same encoded argument as the first entry of every other list in this form.
    ''' </summary>
    Private Sub socks5_bu_CheckedChanged(sender As Object, e As EventArgs) Handles socks5_bu.CheckedChanged
        If socks5_bu.Checked = True Then
            ComboBox1.Items.Add(StringDecoder.DecodeString("BŮɭ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Cœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aŀ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aŉ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Fń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Kŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Kŕ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Qņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("WŒ"))
            ComboBox2.Enabled = False
            ComboBox3.Enabled = False
        Else
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox2.Enabled = True
            ComboBox3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBox1 with 46 entries, ComboBox2 with 4 and ComboBox3 with 3. It never sets
    ''' Enabled, so the two extra lists can be used only after a socks handler's uncheck branch has
    ''' turned them back on.
    ''' </summary>
    Private Sub HttpOption_CheckedChanged(sender As Object, e As EventArgs) Handles HttpOption.CheckedChanged
        If HttpOption.Checked = True Then
            ComboBox1.Items.Add(StringDecoder.DecodeString("BŮɭ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Cō"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Cœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("CŔ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("@Ņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("@ņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("@œ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aŀ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aō"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("AŎ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Aś"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Fń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Gł"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("GŒ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Dœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Eń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("JŊ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("JŔ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("KŅ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Kŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("KŐ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Kœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Kŕ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Hő"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Iŉ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Iś"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("NŘ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Oř"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Lō"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Lő"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Rŉ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("RŊ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Rō"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("RŘ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("PŒ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("PŔ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Qņ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Vŉ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Vœ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("VŖ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Wŀ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("WŒ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Tń"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Tŏ"))
            ComboBox1.Items.Add(StringDecoder.DecodeString("Xŀ"))
            ComboBox2.Items.Add(StringDecoder.DecodeString("BŮɭ"))
            ' An empty string is a real, selectable item, so choosing it in ComboBox2 yields ""
            ' rather than Nothing.
            ComboBox2.Items.Add("")
            ComboBox2.Items.Add("Elite Proxies(High)")
            ComboBox2.Items.Add("Transparent Proxies(Low)")
            ComboBox3.Items.Add(StringDecoder.DecodeString("BŮɭ"))
            ComboBox3.Items.Add(StringDecoder.DecodeString("zŧɲ"))
            ComboBox3.Items.Add(StringDecoder.DecodeString("lŮ"))
        Else
            ' Clears the lists but leaves Enabled unchanged; only the socks handlers toggle it.
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Marking the key as handled discards typed characters, so ComboBox1 changes only by picking
    ''' from its dropdown. The two handlers below apply the same rule to ComboBox2 and ComboBox3.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.Handled = True
    End Sub

    Private Sub ComboBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox2.KeyPress
        e.Handled = True
    End Sub

    Private Sub ComboBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox3.KeyPress
        e.Handled = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Shows a message box with empty text and an empty caption and has no other effect on the
        ' form.
        MessageBox.Show("", "")
    End Sub
End Class
