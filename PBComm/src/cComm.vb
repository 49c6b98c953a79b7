Option Explicit On
Imports System.IO
Imports System.Text

''' <summary>
''' Common helpers of every part: Windows-style ini files (sections in brackets, key=value lines,
''' names compared without case), the program's ini path, and the files that a panel type owns.
''' </summary>
Public Class cComm
    ''' <summary>
    ''' Set by ConfirmFileOverwrite: True when the user chose Replace, False for Save As.
    ''' </summary>
    Public ReplaceExistingFile As Boolean

    ''' <summary>
    ''' The ini file of a product, the same path that PBSPC's StartApp builds.
    ''' </summary>
    Public Function iniPath(ByVal name As String) As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\LanleVel\" & name & ".ini"
    End Function

    ''' <summary>
    ''' The value of key in section, trimmed and without enclosing quotes, or defaultValue when the
    ''' file, the section or the key is missing.
    ''' </summary>
    Public Function INI_Read(ByVal section As String, ByVal key As String, ByVal iniPath As String, ByVal defaultValue As String) As String
        Dim lines As List(Of String) = ReadIniLines(iniPath)
        Dim i As Integer = FindIniKey(lines, section, key)
        If i < 0 Then Return defaultValue
        Dim value As String = lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
        If value.Length > 1 AndAlso value.StartsWith("""") AndAlso value.EndsWith("""") Then value = value.Substring(1, value.Length - 2)
        Return value
    End Function

    ''' <summary>
    ''' Replaces the key's line, or adds it at the end of its section, or adds the section at the end
    ''' of the file. The file and its folder are made when missing.
    ''' </summary>
    Public Sub INI_Write(ByVal section As String, ByVal key As String, ByVal value As String, ByVal iniPath As String)
        Dim lines As List(Of String) = ReadIniLines(iniPath)
        Dim sectionEnd As Integer
        Dim i As Integer = FindIniKey(lines, section, key, sectionEnd)
        Dim line As String = key & "=" & value
        If i >= 0 Then
            lines(i) = line
        ElseIf sectionEnd >= 0 Then
            lines.Insert(sectionEnd, line)
        Else
            lines.Add("[" & section & "]")
            lines.Add(line)
        End If
        Dim folderEnd As Integer = iniPath.LastIndexOfAny(New Char() {"\"c, "/"c})
        If folderEnd > 0 Then Directory.CreateDirectory(iniPath.Substring(0, folderEnd))
        File.WriteAllLines(iniPath, lines, Encoding.Default)
    End Sub

    Private Function ReadIniLines(ByVal iniPath As String) As List(Of String)
        If File.Exists(iniPath) Then Return New List(Of String)(File.ReadAllLines(iniPath, Encoding.Default))
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' The index of the key's line in section, or -1. sectionEnd gets the index after the section's
    ''' last non-blank line, or -1 when there is no such section.
    ''' </summary>
    Private Function FindIniKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, Optional ByRef sectionEnd As Integer = -1) As Integer
        Dim inSection As Boolean
        sectionEnd = -1
        For i As Integer = 0 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") AndAlso line.Contains("]") Then
                inSection = String.Equals(line.Substring(1, line.IndexOf("]"c) - 1).Trim(), section, StringComparison.OrdinalIgnoreCase)
                If inSection Then sectionEnd = i + 1
            ElseIf inSection AndAlso line <> "" Then
                sectionEnd = i + 1
                Dim eq As Integer = line.IndexOf("="c)
                If eq >= 0 AndAlso String.Equals(line.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The whole number in value, or 0 when value is empty or not a number.
    ''' </summary>
    Public Function ConvertStrToInt(ByVal value As String) As Integer
        If IsNumeric(value) Then Return CInt(value)
        Return 0
    End Function

    ''' <summary>
    ''' A copy of bmp scaled by scale (0.75 gives three quarters of its width and height).
    ''' </summary>
    Public Function ResizedBitmap(ByVal scale As Double, ByVal bmp As Bitmap) As Bitmap
        Return New Bitmap(bmp, CInt(bmp.Width * scale), CInt(bmp.Height * scale))
    End Function

    ''' <summary>
    ''' Adds the combo box's text to its list when the list does not hold it yet.
    ''' </summary>
    Public Sub UpdateCombobox(ByVal cbo As ComboBox)
        If Not cbo.Items.Contains(cbo.Text) Then cbo.Items.Add(cbo.Text)
    End Sub

    ''' <summary>
    ''' Asks what to do with an existing panel type: False for Cancel; True otherwise, with
    ''' ReplaceExistingFile True for Replace (Yes) and False for Save As (No).
    ''' </summary>
    Public Function ConfirmFileOverwrite(ByVal typeName As String, ByVal title As String) As Boolean
        Select Case MsgBox("The panel type """ & typeName & """ already exists." & vbCrLf & vbCrLf & _
                           "Yes: replace it." & vbCrLf & "No: save it under another name." & vbCrLf & "Cancel: do not save.", _
                           MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, title)
            Case MsgBoxResult.Yes
                ReplaceExistingFile = True
            Case MsgBoxResult.No
                ReplaceExistingFile = False
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Deletes the files of a panel type: its .pty in the project folder, its symbol file (.msb) in
    ''' the 3DSYM folder and its width + type + ".sif" files (widths 24 to 48, step 6) in the SIF folder.
    ''' </summary>
    Public Sub DeleteFiles(ByVal typeName As String, ByVal projectPath As String, ByVal sym3DDir As String, ByVal sifDir As String)
        DeleteFile(projectPath & "\" & typeName & ".pty")
        DeleteFile(sym3DDir & "\" & typeName & ".msb")
        For w As Integer = 24 To 48 Step 6
            DeleteFile(sifDir & "\" & w & typeName & ".sif")
        Next
    End Sub

    Private Sub DeleteFile(ByVal fileName As String)
        If File.Exists(fileName) Then File.Delete(fileName)
    End Sub

    ''' <summary>
    ''' After a Yes, deletes the files of each type selected in lst (items are type name + ext) and
    ''' removes the items. Returns True when something was deleted.
    ''' </summary>
    Public Function DeletPanelTypeSelected(ByVal lst As ListBox, ByVal projectPath As String, ByVal sym3DDir As String, ByVal sifDir As String, ByVal ext As String) As Boolean
        If lst.SelectedItems.Count = 0 Then Return False
        If MsgBox("Delete the " & lst.SelectedItems.Count & " selected panel type(s) and their files?", _
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete Panel Type") <> MsgBoxResult.Yes Then Return False
        For Each item As Object In New ArrayList(lst.SelectedItems)
            Dim typeName As String = item.ToString()
            If typeName.EndsWith(ext, StringComparison.OrdinalIgnoreCase) Then typeName = typeName.Substring(0, typeName.Length - ext.Length)
            DeleteFiles(typeName, projectPath, sym3DDir, sifDir)
            lst.Items.Remove(item)
        Next
        Return True
    End Function
End Class
