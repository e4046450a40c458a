''' <summary>
''' Shows and saves the loaded company's note, kept in the Notes table of that company's save file.
''' </summary>
Public Class frmNotes

    Dim fDatabase As DAO.Database
    Dim fRecordset As DAO.Recordset
    Dim sFileLoc As String

    Public Sub ShowNotes()

        ' Hidden while the file is read so the designer's sample text is not seen first; with no
        ' company loaded that sample text stays.
        Me.Visible = False

        'Make sure a company file is loaded
        If CompanyLoaded > 0 Then
            'Determine file path and open the record
            sFileLoc = My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(CompanyLoaded).GetCompanyName & ".pyr"
            fDatabase = DAODBEngine_definst.OpenDatabase(sFileLoc, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
            fRecordset = fDatabase.OpenRecordset("Notes")

            'Create noteless record if it does not exists
            If fRecordset.RecordCount = 0 Then
                ' Seeds one record so the Edit on close always finds a row to update.
                fRecordset.AddNew()
                fRecordset.Fields("Note").Value = "none"
                fRecordset.Fields("CompanyID").Value = CompanyLoaded
                fRecordset.Update()
            End If

            'Continue with opening recordset
            fRecordset.Close()
            fRecordset = fDatabase.OpenRecordset("SELECT * FROM Notes")

            'Show the notes
            txtNotes.Text = fRecordset.Fields("Note").Value

            'Done - Close database
            fRecordset.Close()
            ' Closed straight away, so the save file is not held open while the notepad is up.
            fDatabase.Close()

        End If

        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Every close writes the box text back over the stored note.
    ''' </summary>
    Private Sub frmNotes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        'Make sure a company file is loaded
        If CompanyLoaded <= 0 Then Exit Sub

        'Determine file path and open the record
        sFileLoc = My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(CompanyLoaded).GetCompanyName & ".pyr"
        fDatabase = DAODBEngine_definst.OpenDatabase(sFileLoc, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
        fRecordset = fDatabase.OpenRecordset("SELECT * FROM Notes WHERE CompanyID = " & CompanyLoaded)

        'Edit current record
        fRecordset.Edit()

        fRecordset.Fields("Note").Value = txtNotes.Text

        fRecordset.Update()
        fRecordset.Close()
        fDatabase.Close()

    End Sub

End Class
