Imports System.IO
Imports System.Reflection
Imports System.Resources
Imports System.Text
Imports System.Text.RegularExpressions
Imports Xunit

Public Class WindowTests
    Private Shared ReadOnly Src As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "src"))

    ' The BAML type ids that WPF gives the controls these windows name.
    Private Shared ReadOnly KnownTypes As New Dictionary(Of Short, String) From {
        {-55, "Button"}, {-92, "ComboBox"}, {-281, "Image"}, {-441, "PasswordBox"}, {-639, "TextBox"}}

    ' Each window's BAML is in the exe, and its named elements carry the ids and types that its checked-in Connect expects.
    <Theory>
    <InlineData("login.baml", "Window1")>
    <InlineData("mainwindow.baml", "MainWindow")>
    <InlineData("menu.baml", "Menu")>
    <InlineData("buyinpunt.baml", "BuyInpunt")>
    Public Sub WindowXamlMatchesItsConnect(baml As String, window As String)
        Dim connect = Regex.Matches(File.ReadAllText(Path.Combine(Src, window & ".xaml.designer.vb")),
            "connectionId = (\d+)\) Then\s+Me\.(\w+) = CType\(target,System\.Windows\.Controls\.(\w+)\)")
        Dim bytes = ReadBaml(baml)
        Dim text = Encoding.Latin1.GetString(bytes)
        ' An element start (0x03, type id, flags), maybe a debug line record (0x35 or 0x36), and its connection id (0x2D, Int32).
        Dim elements = Regex.Matches(text, "\x03..\x00(?:\x35.{8}|\x36.{4})?\x2D(?<id>....)", RegexOptions.Singleline)

        Assert.Equal(connect.Select(Function(m) $"{m.Groups(1)} {m.Groups(3)}"),
                     elements.Select(Function(m) $"{BitConverter.ToInt32(bytes, m.Groups("id").Index)} {KnownTypes(BitConverter.ToInt16(bytes, m.Index + 1))}"))
        For i = 0 To elements.Count - 1
            Dim name = connect(i).Groups(2).Value
            Dim span = If(i + 1 < elements.Count, elements(i + 1).Index, text.Length) - elements(i).Index
            Assert.Contains(ChrW(name.Length) & name, text.Substring(elements(i).Index, span))
        Next
    End Sub

    Private Shared Function ReadBaml(name As String) As Byte()
        Dim exe = Assembly.LoadFrom(Path.Combine(Src, "bin", "Debug", "net48", "PADjpApp.exe"))
        Using reader As New ResourceReader(exe.GetManifestResourceStream("PADjpApp.g.resources"))
            Dim type As String = Nothing, data As Byte() = Nothing
            reader.GetResourceData(name, type, data)
            Return data.Skip(4).ToArray()
        End Using
    End Function
End Class
