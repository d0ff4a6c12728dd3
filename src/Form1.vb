''' <summary>
''' Drives an upload web page hosted in WebBrowser1. Buttons open the page's file picker, start its
''' upload script, scrape the resulting link into TextBox1, copy it, and expand it into per-host
''' links on Form3. The grab and expand steps only make sense after the page has shown a link. Two
''' top buttons close or minimize the form.
''' </summary>
Public Class Form1

    Private Sub SytarixTopButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SytarixTopButton1.Click

        Me.Close()

    End Sub

    Private Sub SytarixTopButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SytarixTopButton2.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub SytarixButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SytarixButton1.Click
        Try
            ' Clicking the page's file input opens its file dialog; failures are ignored.
            WebBrowser1.Document.GetElementById("file_0").InvokeMember("click")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SytarixButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SytarixButton2.Click
        Try
            ' Runs the page's own startupload script inside the hidden browser.
            WebBrowser1.Navigate("javascript:startupload();")
        Catch ex As Exception

        End Try
  
    End Sub

    Private Sub SytarixButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SytarixButton3.Click
        Dim links As HtmlElementCollection = WebBrowser1.Document.All
        ' Every matching anchor overwrites TextBox1, so the last one in document order wins; with
        ' no match the box keeps its old text.
        For Each link As HtmlElement In links
            ' And, not AndAlso, so both attribute tests always run; only anchors opening in a new
            ' window with a matching address are taken.
            If link.GetAttribute("href").Contains("http://www.multiupload.com/") And link.GetAttribute("target").Equals("_blank") Then
                TextBox1.Text = link.GetAttribute("href")
            End If
        Next
    End Sub

    Private Sub SytarixButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SytarixButton4.Click
        ' Places the link on the clipboard as text.
        Clipboard.SetDataObject(TextBox1.Text)
    End Sub

    Private Sub SytarixButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SytarixButton5.Click

        ' Only an empty box is rejected; any other text goes on to the substring step.
        If TextBox1.Text = "" Then
            MsgBox("Please Grab a Valid Link!")
            Return
        End If

        ' Form3 is the default instance, so the fields filled below belong to the form just shown.
        Form3.Show()

        Dim id As String = TextBox1.Text.Substring(27)

        ' Each line prefixes the same id with a two-letter code under the same host.
        Form3.TextBox18.Text = "http://www.multiupload.com/MU_" & id
        Form3.TextBox17.Text = "http://www.multiupload.com/UK_" & id
        Form3.TextBox16.Text = "http://www.multiupload.com/UH_" & id
        Form3.TextBox15.Text = "http://www.multiupload.com/DF_" & id
        Form3.TextBox14.Text = "http://www.multiupload.com/HF_" & id
        Form3.TextBox13.Text = "http://www.multiupload.com/ZS_" & id
        Form3.TextBox12.Text = "http://www.multiupload.com/FC_" & id
        Form3.TextBox11.Text = "http://www.multiupload.com/FS_" & id
        Form3.TextBox10.Text = "http://www.multiupload.com/WU_" & id

    End Sub

    Private Sub SytarixButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SytarixButton6.Click

        Process.Start("http://www.devsite.example")

    End Sub
End Class
