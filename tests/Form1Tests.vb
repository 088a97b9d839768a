' What the main window does, through Form1 as the program joins it.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own Form1, shown in New and
    ''' disposed in Dispose.
    ''' </summary>
    Private ReadOnly Form As New Form1()
    ''' <summary>
    ''' This is a fresh empty folder under the temp path for each test instance. GetDetails points
    ''' DMI_ID_DIR at it, and LinksOpenTheWebsite puts its script and mark file there.
    ''' </summary>
    Private ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName

    Public Sub New()
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    ' Writes Linux board files, board_serial left out, and clicks "Get Details".
    Private Sub GetDetails()
        ' The trailing line feed checks trimming: ManagementObjectSearcher trims each file's text,
        ' so the row shows the name without it.
        IO.File.WriteAllText(IO.Path.Combine(Folder, "board_vendor"), "Acme Boards" & vbLf)
        IO.File.WriteAllText(IO.Path.Combine(Folder, "board_name"), "AB-450M")
        IO.File.WriteAllText(IO.Path.Combine(Folder, "board_version"), "Rev 1.02")
        ' This is set after the files exist, and Get reads DMI_ID_DIR on every call, so the click
        ' sees this folder. The variable is process-wide, so it stays set for later tests.
        Environment.SetEnvironmentVariable("DMI_ID_DIR", Folder)
        ' Invoking OnClick through reflection runs the button's Click handlers with no real
        ' pointer.
        Raise(Form.SkypeButton1, "OnClick", EventArgs.Empty)
    End Sub

    <Fact> Public Sub StartShowsTheIntroGroupAlone()
        Assert.Equal(FormBorderStyle.None, Form.FormBorderStyle)
        Assert.True(Form.GroupBox1.Visible)
        Assert.False(Form.GroupBox2.Visible)
    End Sub

    <Fact> Public Sub CloseEndsTheWindow()
        Form.Button1.PerformClick()
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact> Public Sub GetDetailsListsTheBoard()
        GetDetails()
        Assert.False(Form.GroupBox1.Visible)
        Assert.True(Form.GroupBox2.Visible)
        Dim rows As List(Of String) = Form.ListBox1.Items.Cast(Of String)().ToList()
        Assert.Equal(27, rows.Count)
        Assert.Equal("CreationClassName: Win32_BaseBoard", rows(0))
        Assert.Contains("Manufacturer: Acme Boards", rows)
        Assert.Contains("Product: AB-450M", rows)
        Assert.Contains("Version: Rev 1.02", rows)
        ' No board_serial file was written, so SerialNumber is Nothing, and its row ends right
        ' after the colon and space.
        Assert.Contains("SerialNumber: ", rows)
    End Sub

    <Fact> Public Sub PrintSendsTheListToTheDefaultPrinter()
        Dim pdfs As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' PDFs already in HOME/PDF are recorded here, so only files this test prints are read.
        Dim before As String() = If(IO.Directory.Exists(pdfs), IO.Directory.GetFiles(pdfs), New String() {})
        ' An empty list, as where the query finds no board, prints the header alone.
        Raise(Form.SkypeButton2, "OnClick", EventArgs.Empty)
        GetDetails()
        Raise(Form.SkypeButton2, "OnClick", EventArgs.Empty)
        Dim text As String = ""
        ' Printing finishes on its own time. Each poll resets text and converts every new PDF with
        ' pdftotext, until one shows a "Width:" row or the minute runs out.
        Assert.True(WaitFor(Function()
                                If Not IO.Directory.Exists(pdfs) Then Return False
                                text = ""
                                For Each pdf As String In IO.Directory.GetFiles(pdfs).Except(before)
                                    Dim reader As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                                    text &= reader.StandardOutput.ReadToEnd()
                                    reader.WaitForExit()
                                Next
                                Return text.Contains("Width:")
                            End Function))
        ' The address appears in the printed header, not in the board rows.
        Assert.Contains("www.boardinfo-tool.example", text)
        Assert.Contains("Manufacturer: Acme Boards", text)
    End Sub

    <Fact> Public Sub LinksOpenTheWebsite()
        Dim mark As String = IO.Path.Combine(Folder, "opened")
        Dim browser As String = IO.Path.Combine(Folder, "www.boardinfo-tool.example")
        ' This script is named after the site address and appends its own path to the mark file
        ' each time it runs, so each link that is opened leaves one line.
        IO.File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo $0 >> '" & mark & "'" & vbLf)
        Process.Start("chmod", "+x " & browser).WaitForExit()
        ' Folder goes first on PATH, so a process started by that name runs the script before
        ' anything else.
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        For Each link As LinkLabel In {Form.LinkLabel1, Form.LinkLabel2}
            Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
        Next
        ' Two lines mean both links started it. The processes run apart from the test, hence the
        ' polling.
        Assert.True(WaitFor(Function() IO.File.Exists(mark) AndAlso IO.File.ReadAllLines(mark).Length = 2))
    End Sub
End Class
