Imports PBComm
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Module mComm
    ''' <summary>
    ''' Returns "" when the counter is zero or less. Otherwise it returns the name, padding, a tab,
    ''' the description and a carriage return.
    ''' </summary>
    Public Function OptionsOnToolTip(ByVal ONCounter As Integer, ByVal sON As String, ByVal sOD As String) As String
        If ONCounter > 0 Then
            Dim strLen As Integer
            Dim strSpaces As Integer = 15


            On Error Resume Next     'sON is Nothing while nothing is chosen yet, as when the Panel Type is empty

            strLen = sON.Length
            ' Padding is |15 - length|, so "AB" gets 13 spaces. A 20-character name still gets 5
            ' spaces because of Abs.
            strLen = Math.Abs(strSpaces - strLen)
            OptionsOnToolTip = sON & Space(strLen) & vbTab & sOD & vbCr
        Else
            OptionsOnToolTip = ""
        End If

    End Function

    'update the catalogcode in full part number
    Public Function FindPartNumber_Full(ByVal PartNumberToChange As String, ByVal TheWidth As String) As String
        Dim iCodeLocation As Integer        'location in pn of code
        Dim TheNewPN As String

        ' The first "xx" is overwritten in place and the string length never changes. For example
        ' "ABxxC" with "36" gives "AB36C". A one-character width leaves the second x.
        iCodeLocation = InStr(PartNumberToChange, "xx")
        If iCodeLocation > 0 Then   'code is in the pn
            TheNewPN = PartNumberToChange
            Mid(TheNewPN, iCodeLocation, 2) = TheWidth
            FindPartNumber_Full = TheNewPN
        Else
            FindPartNumber_Full = PartNumberToChange
        End If

    End Function
    Public Sub DebugMsg(ByVal s As String)
        MsgBox(s, MsgBoxStyle.Information, "Debug")
    End Sub
End Module
