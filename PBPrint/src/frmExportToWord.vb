' Drives Word through COM automation to paste scaled images of the chosen panel types into a new
' or existing document, and to save that document. Load fills the checked list in type order and
' starts Word. New or Open then sets FilePath and the document name shown in txtDoc, and
' TextChanged copies that name into DocName. OK resizes each checked type's image from
' PanelTypeDocument_tmp by the cmbSize percentage, pastes it through the clipboard, then copies
' the temp images back. Save joins FilePath and DocName to choose between Save and SaveAs.
Imports System.IO
Public Class frmExportToWord
    ''' <summary>
    ''' Folder of the target document with its trailing separator, set by BrowseWordFile or
    ''' CreateNewWordDocument. SaveDoc and OpenExistingWordDoc put it in front of the document name.
    ''' </summary>
    Private FilePath As String
    Private cmm As New PBComm.cComm

    Public Sub New()
        InitializeComponent()
        ' The Load sub has no Handles clause, so it is wired here; without this the list stays
        ' empty and Word is never started.
        AddHandler Me.Load, AddressOf frmExportToWord_Load
    End Sub

    Private Sub bntClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntClose.Click
        Me.Close()
    End Sub

    Private Sub bntOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntOpen.Click
        Me.Cursor = Cursors.WaitCursor
        ' BrowseWordFile returns False on cancel, on the same name, or when the file cannot be
        ' opened, and in those cases nothing is opened.
        If BrowseWordFile() = True Then
            OpenExistingWordDoc()
            bntOk.Focus()
            Application.DoEvents()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub bntExist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntExist.Click
        bntOpen.Enabled = True
        ' Reuses the Open handler so both buttons share the browse-then-open path.
        bntOpen_Click(bntOpen, e)
    End Sub

    Private Function BrowseWordFile() As Boolean
        Using mDialog As New OpenFileDialog
            Dim mStream As Stream = Nothing
            Dim strFileName As String
            Dim pos As Integer
            With mDialog
                .Title = "Browse for Existing Document"
                .Filter = "All Microsoft Office Document Files (*.doc)|*.doc|All Files  (*.*)|*.*"
                .InitialDirectory = strTheProjectPath
                .DefaultExt = ".doc"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' pos counts the characters up to the last "\" or "/" (the dialog may give either),
                    ' so for "C:\a\b.doc" pos is 5, giving the name "b.doc" and the folder "C:\a\" with
                    ' its trailing slash, which SaveDoc joins with DocName.
                    pos = .FileName.LastIndexOfAny({"\"c, "/"c}) + 1
                    strFileName = .FileName.Substring(pos)
                    FilePath = New String(.FileName.ToCharArray(0, pos))
                    ' Picking the file already named in txtDoc counts as no change, so it is not
                    ' opened a second time.
                    If strFileName = txtDoc.Text Then
                        Me.Cursor = Cursors.Default
                        Return False
                    Else
                        Try
                            ' OpenFile only tests that the file can be read; the stream is closed
                            ' straight away and Word opens the file by its path.
                            mStream = .OpenFile
                        Catch ex As Exception
                            Application.DoEvents()
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Export to Word - Error")
                            Return False
                        End Try
                        If Not (mStream Is Nothing) Then
                            ' Setting txtDoc also updates DocName through txtDoc_TextChanged.
                            txtDoc.Text = strFileName
                            mStream.Close()
                        End If
                        Return True
                    End If
                Else
                    Return False
                End If
            End With
        End Using
    End Function

    Private Sub bntOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntOk.Click
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer

        ' An empty DocName means no document was created or chosen, so nothing is exported.
        If DocName <> "" Then
            PreDocName = DocName
            'Verifying the checked items on the ListBox
            If lstPanelTypes.CheckedItems.Count = 0 Then
                MsgBox("No panel type was selected to export.", MsgBoxStyle.Information, "Export to Word")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ExportToWordApp()
            'Copy Images from a temp array
            For i = 0 To TypeCount - 1
                ' ExportToWordApp replaced the checked entries with scaled copies; this puts the
                ' unscaled images back into PanelTypeDocument for every type, checked or not.
                PanelTypeDocument(i) = PanelTypeDocument_tmp(i)
            Next i
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ExportToWordApp()
        Dim count As Integer
        Dim i As Integer
        Dim size As String
        Dim total As Integer
        total = Me.lstPanelTypes.Items.Count - 1
        ' cmbSize holds a percentage ending in "%", so dropping the last character and dividing by
        ' 100 turns "75%" into 0.75. The value is kept in a String and converted again when it is
        ' passed to ResizedBitmap.
        size = New String(Me.cmbSize.Text.ToCharArray(0, Len(Me.cmbSize.Text) - 1))
        size = CDbl(size) / 100

        Try
            ' The export goes into whichever document is active in Word at this moment, and its
            ' name is shown again in txtDoc.
            wdDoc = wdApp.ActiveDocument
            wdDocRng = wdDoc.Range
            txtDoc.Text = wdDoc.Name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Word - Error")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' A list index is also a type index because Load added the names in type order.
        For i = 0 To total
            If Me.lstPanelTypes.GetItemChecked(i) = True Then
                count = count + 1
                ' Scaling always starts from the temp original, so repeated exports do not shrink
                ' an image that was already shrunk.
                PanelTypeDocument(i) = cmm.ResizedBitmap(size, PanelTypeDocument_tmp(i)) 'Resize Image according the scale
                ' Replaces the clipboard contents with the image so that Word can paste it.
                Clipboard.SetDataObject(PanelTypeDocument(i))
                Try
                    ' \EndOfSel is Word's predefined bookmark at the end of the current selection.
                    ' A paste error ends the loop, and images pasted before it stay in the
                    ' document.
                    wdDocRng = wdDoc.Bookmarks.Item("\EndOfSel").Range()
                    wdDocRng.Paste()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Word - Error")
                    Exit Sub
                End Try
            End If
        Next i
        If count = 0 Then
            MsgBox("Select a panel type to export.", MsgBoxStyle.Information, "Export to Word")
        End If
    End Sub

    Private Sub bntNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntNew.Click
        Me.Cursor = Cursors.WaitCursor
        bntOpen.Enabled = False
        CreateNewWordDocument()
        bntOk.Focus()
        Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoc.TextChanged
        DocName = Trim(txtDoc.Text)
    End Sub
    Private Sub cmbSize_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSize.LostFocus
        ' Adds a missing percent sign so that ExportToWordApp's removal of the last character
        ' leaves only the number; for example "50" becomes "50%".
        If Me.cmbSize.Text.IndexOf("%") < 0 Then
            Me.cmbSize.Text = Me.cmbSize.Text & "%"
        End If
        Me.cmbSize.Text = Trim(Me.cmbSize.Text)
        cmm.UpdateCombobox(Me.cmbSize)
    End Sub

    Private Sub SaveDoc()

        ' The string comparison is true for any non-empty name.
        If DocName > "" Then
            Me.Cursor = Cursors.WaitCursor
            Dim FullPath As String
            Try
                FullPath = FilePath & DocName
                ' Turns off Word's prompts so that saving does not stop on a dialog.
                wdApp.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone
                ' The name of a document opened or saved before ends in its extension, so FullPath is
                ' its file; a new document's name has none and is saved with SaveAs.
                If System.IO.File.Exists(FullPath) Then
                    ' The form stops being topmost while Word saves so that Word's windows are not
                    ' hidden behind it. TopMost is restored afterwards and also in the Catch.
                    TopMost = False
                    wdApp.Activedocument.Save()
                    Application.DoEvents()
                    TopMost = True
                Else
                    wdApp.ActiveDocument.Saveas(FullPath)
                End If
                bntOk.Focus()
            Catch ex As Exception
                TopMost = True
                MsgBox(ex.Message, MsgBoxStyle.Information, "Export to Word - Error")
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub bntSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSave.Click
        SaveDoc()
    End Sub

    Private Sub bntOk_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bntOk.MouseMove
        On Error Resume Next
        ' Refreshes the shown name each time the pointer moves over OK, so a document switched or
        ' renamed in Word is picked up before export. Errors, such as having no active document,
        ' are ignored.
        txtDoc.Text = wdApp.ActiveDocument.Name
    End Sub

    ''' <summary>
    ''' Gets Word and lists the panel types in type order, so that a list index is a type index.
    ''' </summary>
    Private Sub frmExportToWord_Load(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = 0 To TypeCount - 1
            lstPanelTypes.Items.Add(PanelTypeName(i))
        Next
        Try
            ' Starts Word late-bound; if this fails, the error is only reported to the user.
            wdApp = CreateObject("Word.Application")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Word - Error")
        End Try
    End Sub

    ''' <summary>
    ''' A new document is saved in the project folder.
    ''' </summary>
    Private Sub CreateNewWordDocument()
        Try
            wdDoc = wdApp.Documents.Add()
            ' The trailing backslash lets SaveDoc join FilePath and DocName directly into the
            ' project folder path.
            FilePath = strTheProjectPath & "\"
            txtDoc.Text = wdDoc.Name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Word - Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the document that BrowseWordFile chose.
    ''' </summary>
    Private Sub OpenExistingWordDoc()
        Try
            ' FilePath already ends in a separator, either from BrowseWordFile or from
            ' CreateNewWordDocument, so this join gives the full path.
            wdDoc = wdApp.Documents.Open(FilePath & txtDoc.Text)
            txtDoc.Text = wdDoc.Name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Word - Error")
        End Try
    End Sub

End Class
