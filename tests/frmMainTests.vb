' The jobs of frmMain, run against the stub helper library and read back through the stub host,
' `windower`. The tests share the two shared memories, so they stay in this one class, which xunit
' runs one test at a time.
Public Class frmMainTests

    ' Windows Forms hands an error in an event handler to ThreadException instead of the caller.
    Private Shared failure As Exception

    Shared Sub New()
        AddHandler Application.ThreadException, Sub(sender, e) failure = e.Exception
    End Sub

    ' Empties the memories, shows frmMain so that Load connects the helpers, clicks the buttons,
    ' closes the form and returns what the host would now show.
    Private Shared Function Host(ParamArray buttons() As String) As String
        IO.File.Delete("/dev/shm/WindowerMMFKeyboardHandler")
        IO.File.Delete("/dev/shm/WindowerMMFTextHandler")
        failure = Nothing
        Dim form As New VBNETHelperDemo.frmMain()
        form.Show()
        For Each name In buttons
            CType(form.Controls(name), Button).PerformClick()
        Next
        form.Close()
        Assert.Null(failure)
        Dim windower = Process.Start(New ProcessStartInfo("windower") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output = windower.StandardOutput.ReadToEnd()
        windower.WaitForExit()
        Return output
    End Function

    <Fact>
    Public Sub StartConnectsBothHelpers()
        Assert.Equal("WindowerMMFTextHandler:" & vbLf & "WindowerMMFKeyboardHandler:" & vbLf, Host())
    End Sub

    <Fact>
    Public Sub CreateShowsTheTextObject()
        Assert.Contains("  VB6Test ""This is a sample text object."" colour 255,255,255,255 location 100,100 visible" & vbLf,
                        Host("cmdCreateTextObject"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheTextObject()
        Assert.DoesNotContain("VB6Test", Host("cmdCreateTextObject", "cmdDeleteTextObject"))
    End Sub

    <Fact>
    Public Sub SendTextArrivesAsTyped()
        Assert.EndsWith("WindowerMMFKeyboardHandler:" & vbLf & "  /echo Test\n" & vbLf, Host("cmdSendString"))
    End Sub

    ' A helper that a closed form keeps holds one of the stub library's 16 slots until none is left.
    <Fact>
    Public Sub ClosingReleasesBothHelpers()
        For i = 1 To 16
            Host()
        Next
        Assert.Contains("  VB6Test ", Host("cmdCreateTextObject"))
    End Sub
End Class
