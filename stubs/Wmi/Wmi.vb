' Stand-in for Windows' WMI (System.Management), which these machines lack. It answers
' "SELECT * FROM <class>" from Linux's own board data: the folder /sys/class/dmi/id, or the
' folder named by the environment variable DMI_ID_DIR. No value is made up: a property with
' no file behind it is Nothing.
Namespace System.Management

    Public Class ManagementObjectSearcher
        ' The files that hold each class's properties, by property name.
        Private Shared ReadOnly Files As New Dictionary(Of String, Dictionary(Of String, String)) From {
            {"Win32_BaseBoard", New Dictionary(Of String, String) From {
                {"Manufacturer", "board_vendor"}, {"Product", "board_name"},
                {"Version", "board_version"}, {"SerialNumber", "board_serial"}}}}

        Private ReadOnly ClassName As String

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            ClassName = queryString.Substring(queryString.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim()
        End Sub

        Public Function [Get]() As ManagementObject()
            Dim folder As String = If(Environment.GetEnvironmentVariable("DMI_ID_DIR"), "/sys/class/dmi/id")
            If Not Files.ContainsKey(ClassName) OrElse Not IO.Directory.Exists(folder) Then Return New ManagementObject() {}
            Dim board As New ManagementObject()
            board.Properties("CreationClassName") = ClassName
            For Each entry As KeyValuePair(Of String, String) In Files(ClassName)
                Dim path As String = IO.Path.Combine(folder, entry.Value)
                Try
                    If IO.File.Exists(path) Then board.Properties(entry.Key) = IO.File.ReadAllText(path).Trim()
                Catch ex As UnauthorizedAccessException
                    ' board_serial is readable by root alone: the value stays unknown.
                End Try
            Next
            Return New ManagementObject() {board}
        End Function
    End Class

    Public Class ManagementObject
        Friend ReadOnly Properties As New Dictionary(Of String, Object)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                Properties.TryGetValue(propertyName, value)
                Return value
            End Get
        End Property
    End Class

End Namespace
