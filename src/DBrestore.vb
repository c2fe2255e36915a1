Public Class DBrestore
    Public Const CNV_DATA As String = "C:\ProgramData\TorvaRen Systems\Convecto"

    Private Sub restoreButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles restoreButton.Click
        restoreTheDB()
    End Sub

    Private Sub exitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitButton.Click
        Application.Exit()
        Me.Close()
    End Sub

    Public Sub restoreTheDB()
        Dim strDefaultPath As String = ""
        Dim strXMLPath As String = "C:\ProgramData\TorvaRen Systems\Convecto\sql_backup\bkupLoc.xml"
        Dim strBkupLoc As String = ""
        Dim strConvecto As String
        Dim liStartup As Boolean = False

        'confirm that the user wants to do this restore process
        strConvecto = "Validate that you want to Restore the Convecto Database from a backup file." & vbCrLf & vbCrLf
        strConvecto = strConvecto & "NOTE:  The restore process will put the data in the database back to the" & vbCrLf
        strConvecto = strConvecto & "state that it was in at the time of the backup file created.  Any" & vbCrLf
        strConvecto = strConvecto & "changes that have been made since that backup file was created will" & vbCrLf
        strConvecto = strConvecto & "be lost.   Make sure that you want to complete this restore process." & vbCrLf & vbCrLf
        strConvecto = strConvecto & "Backup filenames are in the format:  [ CnvDbBackupMMDDYY-HH:MM.bak ]" & vbCrLf
        If MsgBox(strConvecto, MsgBoxStyle.OkCancel, "Convecto Database Restore") = MsgBoxResult.Ok Then

            'Determine if the xml file exists and if so extract the backups folder
            If System.IO.File.Exists(strXMLPath) Then
                ' The whole file text is taken as the backup folder; it is not parsed as XML.
                strBkupLoc = Trim(System.IO.File.ReadAllText(strXMLPath))
            End If

            With restoreFileDialog
                .InitialDirectory = strBkupLoc
                .Filter = "Backup files (*.bak)|*.bak"

                'Show the file selection dialogue box
                If .ShowDialog() = DialogResult.OK Then
                    liStartup = dbRestore(-99, .FileName)

                    ' On False no message is shown and the form stays open.
                    If liStartup Then
                        MsgBox("The database has been restored successfully.  You can now start Convecto.", MsgBoxStyle.Information, "Database Restoration")
                        System.GC.Collect()
                        Application.Exit()
                        End
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Replaces the live database with the chosen backup, keeping a dated copy of the old file.
    ''' </summary>
    Public Function dbRestore(ByVal startKey As Integer, ByVal bkupLoc As String) As Boolean
        Dim strTodayDate As String = Now.ToString("MMddyyyy")
        Dim strOriginalDB As String = "C:\ProgramData\TorvaRen Systems\Convecto\cnvSQLDB.mxdb"
        ' MMddyyyy gives an eight-digit stamp, so two restores on the same day share one copy
        ' name.
        Dim strOrigFileName As String = "C:\ProgramData\TorvaRen Systems\Convecto\cnvSQLDB." & strTodayDate & ".org"
        Dim liDBRestoredOK As Boolean = False

        ' Only the key -99 does any work; any other value returns False without touching files.
        If startKey = -99 Then
            ' With no current database file nothing is replaced and False is returned.
            If System.IO.File.Exists(strOriginalDB) Then
                'Replace the db with the restored db and make a backup of the active db
                'This is the process currently established.  It can be changed to just replace or
                'to just delete the db with the most current one
                System.IO.File.Replace(bkupLoc, strOriginalDB, strOrigFileName, True)

                'determine if there is now a valid db file (restore was successful).  If not
                'restore the original db file
                If System.IO.File.Exists(strOriginalDB) Then
                    liDBRestoredOK = True
                Else
                    ' The database file is missing after the replace, so the dated copy taken by
                    ' File.Replace is put back. The result stays False.
                    System.IO.File.Copy(strOrigFileName, strOriginalDB, True)
                End If
            End If
        End If

        Return liDBRestoredOK
    End Function

    Private Sub DBrestore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        restoreButton.Focus()
    End Sub
End Class
