' Pastes chosen panel-type images into an Excel workbook driven through COM, stacking them one row
' apart from the active cell. Load lists the types and starts Excel. New or Exist/Open picks the
' workbook, which sets FilePath and the book text, and TextChanged copies that text into BookName.
' Ok resizes each checked image, pastes it as a bitmap and then restores the unresized images.
' Save writes to FilePath plus BookName. Ok does nothing until BookName is set, so New or Open has
' to run first.
Option Explicit On

Imports PBComm

Imports System.IO
Imports System.Data
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop


Public Class frmExportToExcel

    ''' <summary>
    ''' Resizes bitmaps for export and updates the size combo box.
    ''' </summary>
    Dim cmm As New cComm

    Private ExcelError As Boolean
    ''' <summary>
    ''' Folder of the workbook with its trailing slash, set by BrowseExcelFile or
    ''' CreateNewExcelWorkbook and read by OpenExcelWorkbook and Save.
    ''' </summary>
    Private FilePath As String

    Public Sub New()
        InitializeComponent()
        ' The list is filled and Excel started before the user can press a button.
        AddHandler Load, AddressOf frmExportExcel_Load
    End Sub

#Region "FormEvents"

    Private Sub bntClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntClose.Click
        Me.Close()
    End Sub


    Private Sub bntNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntNew.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        bntOpen.Enabled = False
        CreateNewExcelWorkbook()

        bntOk.Focus()
        Application.DoEvents()

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes one "$" per pass until IndexOf gives -1, so "$B$3" becomes "B3" and its letters and
    ''' digits can be split later.
    ''' </summary>
    Private Function GetSelectedRange(ByVal tmp As String) As String
        Dim j As Integer

        Do While True
            j = tmp.IndexOf("$")
            If j < 0 Then Exit Do
            tmp = tmp.Remove(j, 1)
        Loop

        GetSelectedRange = tmp

    End Function

    Private Sub bntOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntOpen.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If BrowseExcelFile() = True Then
            OpenExcelWorkbook()

            bntOk.Focus()
            Application.DoEvents()
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' New disables Open, so Exist turns it back on before running its handler.
    ''' </summary>
    Private Sub bntExist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntExist.Click
        bntOpen.Enabled = True
        bntOpen_Click(bntOpen, e)
    End Sub

    Private Function BrowseExcelFile() As Boolean

        Dim openFileDialog1 As OpenFileDialog
        Dim fileName As String
        Dim stream As Stream
        Dim index As Integer

        stream = Nothing
        openFileDialog1 = New OpenFileDialog()

        Using openFileDialog1
            With openFileDialog1
                .Title = "Browse for Excel file..."
                .Filter = "All Microsoft Office Excel Files (*.xls)|*.xls|All Files  (*.*)|*.*"
                .InitialDirectory = strTheProjectPath
                .DefaultExt = ".xls"
                If openFileDialog1.ShowDialog() = DialogResult.OK Then
                    ' index counts the characters up to the last "\" or "/" (the dialog may give either).
                    ' For "C:\a\b.xls", index is 5, the file name is "b.xls", and FilePath keeps the
                    ' trailing slash as "C:\a\". Save relies on that slash.
                    index = openFileDialog1.FileName.LastIndexOfAny({"\"c, "/"c}) + 1
                    fileName = openFileDialog1.FileName.Substring(index)
                    FilePath = New String(openFileDialog1.FileName.ToCharArray(0, index))
                    ' Picking the book already named in the text box returns False, so nothing is
                    ' opened again.
                    If fileName = txtBook.Text Then
                        Return False
                    End If
                    Try
                        ' The stream only tests that the file can be read and is closed at once;
                        ' Excel opens the file itself.
                        stream = openFileDialog1.OpenFile()
                    Catch ex As Exception
                        Application.DoEvents()

                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Export to Excel - Error")

                        Return False
                    End Try
                    If (stream IsNot Nothing) Then
                        txtBook.Text = fileName
                        stream.Close()
                    End If
                    Return True
                Else
                    Return False
                End If
            End With
        End Using

    End Function

    Private Sub bntOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntOk.Click
        Dim i As Integer

        ' An empty BookName means no workbook has been chosen yet.
        If BookName = "" Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If lstPanelTypes.CheckedItems.Count = 0 Then
            MsgBox("No panel type was selected.", MsgBoxStyle.Information, "Export to Excel")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ExportToExcelApp()

        ' ExportToExcelApp replaced the checked images with resized copies; this puts every type
        ' back to its _tmp original, relying on list index equalling type index.
        For i = 0 To TypeCount - 1
            PanelTypeDocument(i) = PanelTypeDocument_tmp(i)
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ExportToExcelApp()
        Dim i, cPasted, j As Integer
        Dim NewRange As String = ""
        Dim NewRangeDigits As String = ""
        Dim c As Integer
        Dim newSize As String

        c = lstPanelTypes.Items.Count - 1

        ' Drops the last character, the "%" that LostFocus adds, so "75%" gives "75", and dividing
        ' by 100 stores "0.75" back into the string.
        newSize = New String(cmbSize.Text.ToCharArray(0, Len(cmbSize.Text) - 1))
        newSize = newSize / 100

        Try
            XlBOok = xlAPP.ActiveWorkbook
            XlSheet = XlBOok.ActiveSheet

            BookName = XlBOok.Name
            SheetName = XlSheet.Name
            ' The first image goes at the active cell, for example "$B$3" becomes "B3".
            SelectedRange = GetSelectedRange(xlAPP.ActiveCell.Address)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
            Exit Sub
        End Try

        For i = 0 To c
            If lstPanelTypes.GetItemChecked(i) Then

                cPasted = cPasted + 1

                PanelTypeDocument(i) = cmm.ResizedBitmap(newSize, PanelTypeDocument_tmp(i))

                Clipboard.SetDataObject(PanelTypeDocument(i))

                Try
                    ' Splits the address by character, so "B3" gives letters "B" and digits "3".
                    For j = 0 To SelectedRange.Length - 1
                        If Not IsNumeric(SelectedRange.Substring(j, 1)) Then
                            NewRange = NewRange + SelectedRange.Substring(j, 1)
                            NewRange = NewRange.Trim
                        Else
                            NewRangeDigits = NewRangeDigits + SelectedRange.Substring(j, 1)
                            NewRangeDigits = NewRangeDigits.Trim
                        End If
                    Next

                    ' Selecting the cell sets where PasteSpecial puts the clipboard bitmap.
                    XlSheet.Range(SelectedRange).Select()
                    XlSheet.PasteSpecial("Bitmap")

                    ' The next image goes one row lower: "B3" becomes "B4". Both builders are then
                    ' cleared because they grow by appending.
                    SelectedRange = NewRange + CStr(CInt(NewRangeDigits) + 1)
                    NewRange = Nothing
                    NewRangeDigits = Nothing

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
                    ' A failed paste stops the export, so later checked images keep their resized
                    ' copies until bntOk_Click restores them.
                    Exit Sub
                End Try

            End If
        Next

        If cPasted = 0 Then
            MsgBox("Select a panel type to export", MsgBoxStyle.Information, "Export to Excel")
        End If
    End Sub

    Private Sub bntSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSave.Click
        ' A plain string comparison that is true for any non-empty name.
        If BookName > "" Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Try
                Dim path As String

                path = FilePath + BookName

                ' With alerts off, SaveAs does not stop to ask before writing.
                xlAPP.DisplayAlerts = False

                ' A file that already exists is saved in place. Otherwise SaveAs writes to the
                ' browsed folder, or the project folder for a new book, plus the book name.
                If File.Exists(path) = True Then
                    ' The form drops TopMost while Excel saves and sets it again afterwards; the
                    ' error path also sets it to True.
                    TopMost = False
                    xlAPP.ActiveWorkbook.Save()
                    Application.DoEvents()
                    TopMost = True
                Else
                    xlAPP.ActiveWorkbook.SaveAs(path)
                End If

                bntOk.Focus()
            Catch ex As Exception
                TopMost = True
                MsgBox(ex.Message, MsgBoxStyle.Information, "Export to Excel - Error")
            End Try
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub txtbook_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook.TextChanged
        BookName = Trim(txtBook.Text)
    End Sub

    Private Sub cmbSize_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSize.LostFocus
        ' The "%" is added when missing because ExportToExcelApp always strips the last character
        ' as the percent sign.
        If cmbSize.Text.IndexOf("%") < 0 Then
            cmbSize.Text = cmbSize.Text + "%"
        End If
        cmbSize.Text = Trim(cmbSize.Text)
        ' Passes the edited text to cmm after trimming.
        cmm.UpdateCombobox(cmbSize)
    End Sub


    Private Sub bntOk_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles bntOk.MouseMove
        On Error Resume Next
        ' Hovering over Ok reloads the book name from Excel, so a switch made inside Excel is
        ' picked up; if no workbook is active, the error is ignored and the text stays.
        txtBook.Text = xlAPP.ActiveWorkbook.Name
    End Sub

    ''' <summary>
    ''' Gets Excel and lists the panel types in type order, so that a list index is a type index.
    ''' </summary>
    Private Sub frmExportExcel_Load(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = 0 To TypeCount - 1
            lstPanelTypes.Items.Add(PanelTypeName(i))
        Next
        Try
            ' On failure xlAPP stays unset, and later Excel calls fail inside their own error
            ' handlers.
            xlAPP = CreateObject("Excel.Application")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
        End Try
    End Sub

    ''' <summary>
    ''' A new workbook is saved in the project folder.
    ''' </summary>
    Private Sub CreateNewExcelWorkbook()
        Try
            xlAPP.Workbooks.Add()
            ' Adds the same trailing slash that BrowseExcelFile keeps, so Save can append the book
            ' name.
            FilePath = strTheProjectPath & "\"
            txtBook.Text = xlAPP.ActiveWorkbook.Name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the workbook that BrowseExcelFile chose.
    ''' </summary>
    Private Sub OpenExcelWorkbook()
        Try
            ' FilePath already ends in a slash, so this joins folder and file name into a full
            ' path.
            xlAPP.Workbooks.Open(FilePath & txtBook.Text)
            txtBook.Text = xlAPP.ActiveWorkbook.Name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
        End Try
    End Sub

#End Region

End Class
