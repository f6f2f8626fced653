Imports Xunit

''' <summary>
''' Each test creates a fresh temporary folder, points MAPI_INBOX at it, and then checks Form1's
''' named controls after Show.
''' </summary>
Public Class Form1Tests

    ' The load job: Form1 shows the first message of the inbox, in file-name order.
    <Fact>
    Public Sub LoadShowsFirstMessageOfInbox()
        Dim inbox As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(inbox)
        ' b.eml is written first but sorts after a.eml under ordinal comparison, so the form must
        ' pick the first message by file name, not by creation order.
        IO.File.WriteAllText(IO.Path.Combine(inbox, "b.eml"),
            "From: Bob <bob@example.org>" & vbCrLf & "Date: Tue, 01 Dec 2026 08:00:00 +0000" & vbCrLf &
            "Subject: Second" & vbCrLf & vbCrLf & "Not this one." & vbCrLf)
        Dim first As String = IO.Path.Combine(inbox, "a.eml")
        IO.File.WriteAllText(first,
            "From: Ann Lee <ann@example.org>" & vbCrLf & "Date: Mon, 30 Nov 2026 14:05:09 +0100" & vbCrLf &
            "Subject: Quarterly report" & vbCrLf & vbCrLf & "Figures attached." & vbCrLf)
        Environment.SetEnvironmentVariable("MAPI_INBOX", inbox)

        Using form As New vbnetSample.Form1()
            form.Show()
            Assert.Equal("Ann Lee <ann@example.org>", form.Controls("from_text").Text)
            Assert.Equal(New DateTimeOffset(2026, 11, 30, 14, 5, 9, TimeSpan.FromHours(1)).LocalDateTime,
                         CType(form.Controls("date_pick"), Windows.Forms.DateTimePicker).Value)
            ' The expected size is the whole .eml file's byte length, headers included, not just
            ' the body.
            Assert.Equal(CStr(New IO.FileInfo(first).Length), form.Controls("size_text").Text)
            Assert.Equal("Quarterly report", form.Controls("subj_text").Text)
            ' TrimEnd drops the line break that ends the file's body.
            Assert.Equal("Figures attached.", form.Controls("msg_text").Text.TrimEnd())
        End Using
        IO.Directory.Delete(inbox, True)
    End Sub

    ' An empty inbox leaves the fields empty instead of failing the load.
    <Fact>
    Public Sub LoadLeavesFieldsEmptyWhenInboxIsEmpty()
        Dim inbox As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(inbox)
        ' The variable is process-wide, so this test sets it again instead of relying on the other
        ' test's value.
        Environment.SetEnvironmentVariable("MAPI_INBOX", inbox)

        Using form As New vbnetSample.Form1()
            form.Show()
            ' With no .eml files, GetFirst returns Nothing, and the fields stay empty instead of
            ' the load throwing.
            Assert.Equal("", form.Controls("from_text").Text)
            Assert.Equal("", form.Controls("subj_text").Text)
        End Using
        IO.Directory.Delete(inbox, True)
    End Sub

End Class
