' Stand-in for the catalog reader (catalogreaderdll.dll with the maker's catalog data), which can't be
' had here. It reads the plain-text catalog <catalog code>.txt that the build puts beside the program
' (MTX.txt says how it is written), lets the user choose the options of the part asked in a plain
' window, and writes the out file that the designer parses (PN=, PD=, ... G0=, PO=, OG=, ON=, OD=).
Imports System.Text
Imports System.Text.RegularExpressions

Public Class Reader

    ''' <summary>
    ''' An option group of a table: its options ("code description") and the one chosen (-1: none).
    ''' </summary>
    Private Class OptionGroup
        Public Name As String
        Public Options As New List(Of String)
        Public Chosen As Integer = -1
    End Class

    ''' <summary>
    ''' Looks partNumber up in the catalog of catalogCode and shows its option groups. optionsFile
    ''' holds the options already chosen, one code a group in the groups' order, parted by spaces or
    ''' Chr(160); a group whose code is not one of its options shows the catalog's default. OK writes
    ''' outFile; Cancel, or a catalog or part that is not there, leaves it empty.
    ''' </summary>
    Public Shared Sub Read(ByVal catalogCode As String, ByVal partNumber As String, ByVal outFile As String, ByVal optionsFile As String)
        Dim catalog As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, catalogCode & ".txt")
        Dim tables As New Dictionary(Of String, List(Of OptionGroup))
        Dim partTables As New List(Of String)
        Dim data As New List(Of String)
        Dim part As Match = Nothing
        Dim found As Boolean = False
        Dim table As List(Of OptionGroup) = Nothing

        If Not File.Exists(catalog) Then Exit Sub
        For Each line As String In File.ReadAllLines(catalog)
            Dim equal As Integer = line.IndexOf("="c)
            If line.StartsWith("'") Or equal < 1 Then Continue For
            Dim key As String = line.Substring(0, equal)
            Dim value As String = line.Substring(equal + 1)
            Select Case key
                Case "T"
                    table = New List(Of OptionGroup)
                    tables(value) = table
                Case "OG"
                    table.Add(New OptionGroup With {.Name = value})
                Case "OP"
                    With table(table.Count - 1)
                        If value.StartsWith("*") Then .Chosen = .Options.Count
                        .Options.Add(value.TrimStart("*"c))
                    End With
                Case "PN"
                    If found Then Exit For
                    part = Regex.Match(partNumber, "^(?:" & value & ")$")
                    found = part.Success
                Case "G"
                    If found Then partTables.Add(value)
                Case Else
                    If found Then data.Add(key & "=" & part.Result(value))
            End Select
        Next
        If Not found Then Exit Sub

        Dim given() As String = File.ReadAllText(optionsFile, Encoding.Default).Split(New Char() {" "c, ChrW(160), ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        Dim groups As New List(Of OptionGroup)
        For Each name As String In partTables
            For Each group As OptionGroup In tables(name)
                If groups.Count < given.Length Then
                    Dim givenCode As String = given(groups.Count)
                    Dim index As Integer = group.Options.FindIndex(Function(o) Code(o) = givenCode)
                    If index >= 0 Then group.Chosen = index
                End If
                groups.Add(group)
            Next
        Next

        If Not Choose(partNumber, data, groups) Then Exit Sub

        Dim lines As New List(Of String) From {"PN=" & partNumber}
        lines.AddRange(data)
        For Each name As String In partTables
            lines.Add("G" & partTables.IndexOf(name) & "=" & name)
            For Each group As OptionGroup In tables(name)
                lines.Add("PO=")
                lines.Add("OG=" & group.Name)
                If group.Chosen < 0 Then
                    lines.Add("ON=?")
                    lines.Add("OD=" & group.Name & " not chosen")
                Else
                    Dim chosen As String = group.Options(group.Chosen)
                    lines.Add("ON=" & Code(chosen))
                    lines.Add("OD=" & chosen.Substring(chosen.IndexOf(" "c) + 1))
                End If
            Next
        Next
        File.WriteAllLines(outFile, lines)
    End Sub

    Private Shared Function Code(ByVal optionText As String) As String
        Return optionText.Split(" "c)(0)
    End Function

    ''' <summary>
    ''' The chooser: the part's data, and a list of each group's options showing the one chosen. OK
    ''' keeps what the lists show and returns True.
    ''' </summary>
    Private Shared Function Choose(ByVal partNumber As String, ByVal data As List(Of String), ByVal groups As List(Of OptionGroup)) As Boolean
        Using window As New Form With {.Text = "Catalog - " & partNumber, .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False, .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterScreen}
            Dim lists As New List(Of ComboBox)
            Dim y As Integer = 10

            window.Controls.Add(New Label With {.Text = String.Join(vbCrLf, data.Select(Function(d) d.Substring(d.IndexOf("="c) + 1))), .Location = New Point(10, y), .Size = New Size(380, 15 * data.Count + 5)})
            y += 15 * data.Count + 15
            For Each group As OptionGroup In groups
                Dim list As New ComboBox With {.Name = group.Name, .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(140, y), .Width = 250}
                list.Items.AddRange(group.Options.ToArray())
                list.SelectedIndex = group.Chosen
                window.Controls.Add(New Label With {.Text = group.Name, .Location = New Point(10, y + 3), .Size = New Size(130, 20)})
                window.Controls.Add(list)
                lists.Add(list)
                y += 28
            Next
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(230, y + 10)}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(315, y + 10)}
            window.Controls.AddRange(New Control() {ok, cancel})
            window.AcceptButton = ok
            window.CancelButton = cancel
            window.ClientSize = New Size(400, y + 45)

            If window.ShowDialog() <> DialogResult.OK Then Return False
            For i As Integer = 0 To groups.Count - 1
                groups(i).Chosen = lists(i).SelectedIndex
            Next
        End Using
        Return True
    End Function
End Class
