' Reads motherboard details through WMI and shows them as "Property: value" lines in ListBox1,
' then renders that list onto a single printed page. The first button's handler swaps which group
' box is visible, queries Win32_BaseBoard and fills the list. The print handler reads ListBox1
' back when printing runs, so the list must be filled first or only the header line prints. The
' remaining handlers close the form or open a web location.
Imports System
Imports System.Management
Imports Microsoft.Win32
Imports System.Drawing.Printing

Public Class Form1

    Private Sub SkypeButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SkypeButton1.Click
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        ' The query runs in the root\CIMV2 namespace, and Get() yields one ManagementObject per
        ' board found, so each board adds its own block of lines.
        Dim baseBoardSearcher As New ManagementObjectSearcher("root\CIMV2", _
        "SELECT * FROM Win32_BaseBoard")

        For Each baseBoard As ManagementObject In baseBoardSearcher.Get()

            ' ConfigOptions is a string array, so it goes to the console item by item rather than
            ' into the list; when it is absent, Write prints the label with an empty value.
            If baseBoard("ConfigOptions") Is Nothing Then
                Console.Write("ConfigOptions: {0}", baseBoard("ConfigOptions"))
            Else
                For Each item As String In CType(baseBoard("ConfigOptions"), String())
                    Console.WriteLine("ConfigOptions: {0}", item)
                Next
            End If
            ' Joining with & turns a Nothing property into an empty string, so a missing value
            ' shows as "Label: " instead of raising an error.
            ListBox1.Items.Add("CreationClassName: " & baseBoard("CreationClassName"))
            ListBox1.Items.Add("Depth: " & baseBoard("Depth"))
            ListBox1.Items.Add("Description: " & baseBoard("Description"))
            ListBox1.Items.Add("Height: " & baseBoard("Height"))
            ListBox1.Items.Add("HostingBoard: " & baseBoard("HostingBoard"))
            ListBox1.Items.Add("HotSwappable: " & baseBoard("HotSwappable"))
            ListBox1.Items.Add("InstallDate: " & baseBoard("InstallDate"))
            ListBox1.Items.Add("Manufacturer: " & baseBoard("Manufacturer"))
            ListBox1.Items.Add("Model: " & baseBoard("Model"))
            ListBox1.Items.Add("Name: " & baseBoard("Name"))
            ListBox1.Items.Add("OtherIdentifyingInfo: " & baseBoard("OtherIdentifyingInfo"))
            ListBox1.Items.Add("PartNumber: " & baseBoard("PartNumber"))
            ListBox1.Items.Add("PoweredOn: " & baseBoard("PoweredOn"))
            ListBox1.Items.Add("Product: " & baseBoard("Product"))
            ListBox1.Items.Add("Removable: " & baseBoard("Removable"))
            ListBox1.Items.Add("Replaceable: " & baseBoard("Replaceable"))
            ListBox1.Items.Add("RequirementsDescription: " & baseBoard("RequirementsDescription"))
            ListBox1.Items.Add("RequiresDaughterBoard: " & baseBoard("RequiresDaughterBoard"))
            ListBox1.Items.Add("SerialNumber: " & baseBoard("SerialNumber"))
            ListBox1.Items.Add("SKU: " & baseBoard("SKU"))
            ListBox1.Items.Add("SlotLayout: " & baseBoard("SlotLayout"))
            ListBox1.Items.Add("SpecialRequirements: " & baseBoard("SpecialRequirements"))
            ListBox1.Items.Add("Status: " & baseBoard("Status"))
            ListBox1.Items.Add("Tag: " & baseBoard("Tag"))
            ListBox1.Items.Add("Version: " & baseBoard("Version"))
            ListBox1.Items.Add("Weight: " & baseBoard("Weight"))
            ListBox1.Items.Add("Width: " & baseBoard("Width"))
        Next

    End Sub

    Private Sub SkypeButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SkypeButton2.Click
        ' Print raises PrintPage on PrintDocument1, and that handler reads ListBox1's contents at
        ' that moment.
        PrintDocument1.Print()
    End Sub

    Private Sub PrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Each item is prefixed with vbCrLf, so items "A" and "B" give vbCrLf & "A" & vbCrLf &
        ' "B", which becomes "A" & vbCrLf & "B" once the leading break is removed.
        Dim font As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim txtToPrint As String = String.Empty
        For Each str As String In ListBox1.Items
            txtToPrint += vbCrLf + str
        Next
        ' Strips the vbCrLf placed before the first item; an empty list prints the header alone.
        If txtToPrint.Length > 0 Then txtToPrint = txtToPrint.Substring(vbCrLf.Length)
        ' The header is drawn at y=0 and the body at y=20, both at x=5 in the page's Graphics
        ' units, so the body is a single block on one page.
        e.Graphics.DrawString("www.boardinfo-tool.example", font, Brushes.Black, 5, 0)
        e.Graphics.DrawString(txtToPrint, font, Brushes.Black, 5, 20)
        ' Dispose runs only after both DrawString calls have finished with the font.
        font.Dispose()

        ' No more pages
        e.HasMorePages = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, LinkLabel2.LinkClicked
        ' Both link labels share this handler, which hands the string to Process.Start to open.
        System.Diagnostics.Process.Start("www.boardinfo-tool.example")
    End Sub
End Class
