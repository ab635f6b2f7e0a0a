' Makes the page class's string resource from the .aspx: a Win32 resource file holding, as resource
' 101, the literal markup between the server controls, each piece padded with spaces to the size at
' which the page class reads it (its CreateResourceBasedLiteralControl calls, in order of offset).
' Usage: PageStrings page.aspx pageclass.vb out.res
Module Program
    ' A piece starts after the first Opening found past Anchor and runs up to the next Closing.
    ReadOnly Pieces As (Anchor As String, Opening As String, Closing As String)() = {
        ("jquery-ui-1.10.0.custom.css", "/>", "<link"),
        ("js/theme.css", "/>", "</head>"),
        ("<ContentTemplate>", ">", "<span"),
        ("id=""hdnNRCount""", "/>", "<span"),
        ("id=""hdnRVCount""", "/>", "<span"),
        ("</asp:ScriptManager>", ">", "<input"),
        ("id=""AudioDiv""", "</div>", "<input")}

    Function Main(args As String()) As Integer
        Dim aspx As String = File.ReadAllText(args(0))
        Dim calls As MatchCollection = Regex.Matches(File.ReadAllText(args(1)), "CreateResourceBasedLiteralControl\((\d+), (\d+)")
        Dim data As New StringBuilder
        For i As Integer = 0 To Pieces.Length - 1
            Dim piece = Pieces(i)
            Dim offset As Integer = CInt(calls(i).Groups(1).Value)
            Dim size As Integer = CInt(calls(i).Groups(2).Value)
            Dim start As Integer = aspx.IndexOf(piece.Opening, aspx.IndexOf(piece.Anchor)) + piece.Opening.Length
            Dim text As String = aspx.Substring(start, aspx.IndexOf(piece.Closing, start) - start)
            If offset <> data.Length OrElse text.Length > size Then
                Console.Error.WriteLine($"{args(0)}: the markup after {piece.Anchor} is {text.Length} characters; the page class reads {size} at offset {offset}")
                Return 1
            End If
            data.Append(text.PadRight(size))
        Next
        Using output As New BinaryWriter(File.Create(args(2)))
            WriteEntry(output, 0, 0, {})
            WriteEntry(output, &HEBB, 101, Encoding.UTF8.GetBytes(data.ToString))
        End Using
        Return 0
    End Function

    ' One entry of a .res file: its header (sizes, numeric type and name, flags) and its data, aligned to 4 bytes.
    Sub WriteEntry(output As BinaryWriter, type As Integer, name As Integer, data As Byte())
        output.Write(data.Length)
        output.Write(32)
        output.Write(&HFFFFUS) : output.Write(CUShort(type))
        output.Write(&HFFFFUS) : output.Write(CUShort(name))
        output.Write(0) : output.Write(0US) : output.Write(0US) : output.Write(0) : output.Write(0)
        output.Write(data)
        output.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
    End Sub
End Module
