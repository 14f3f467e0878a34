Public Class frmSetZalledorDataLocation
    Private Sub frmSetZalledorDataLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'manage data folder form
        'display current data values

        'Parent Icon
        Me.Icon = mdiMain.Icon

        Me.HelpProvider1.HelpNamespace = strHelpNamespace

        Me.txtDataDirectory.Text = strZalledorDataLocation

        ' The text box is read-only, so Browse, starting here, is the only way to change it.
        Me.fldrbrowserZalledorDataLocation.SelectedPath = strZalledorDataLocation

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        'browse button clicked

        'show dialog
        If fldrbrowserZalledorDataLocation.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'set data directory
            Me.txtDataDirectory.Text = Me.fldrbrowserZalledorDataLocation.SelectedPath
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'cancel button clicked

        'exit
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnSaveLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveLocation.Click
        'save button clicked

        'checks
        If Me.txtDataDirectory.Text = Nothing Then
            MsgBox("You have not chosen a data location for SyreTec.  Please choose a data location before clicking Save.", , "No Data Location Chosen")
            Exit Sub
        End If

        'save dataloc
        strOldZalledorDataLocation = strZalledorDataLocation
        ' Saved before any move, so it stays saved if the move is declined or fails.
        strZalledorDataLocation = Me.txtDataDirectory.Text
        subSaveZalledorDataLocation()

        ' An empty old location also matches vbNullString, so a first setting skips the move
        ' prompt, as does keeping the same folder.
        If strOldZalledorDataLocation <> vbNullString And strOldZalledorDataLocation <> strZalledorDataLocation Then
            If MsgBox("Do you want to move the existing files to the new location?", MsgBoxStyle.YesNo, "Move existing files") = MsgBoxResult.Yes Then
                'close connection
                connZalledor.Close()

                'move directory
                Try
                    ' connZalledor is closed first so the files are not held open; True overwrites
                    ' files of the same name in the target.
                    My.Computer.FileSystem.MoveDirectory(strOldZalledorDataLocation, strZalledorDataLocation, True)
                Catch ex As Exception
                    MsgBox("Error moving directory. " & ex.Message)
                End Try
            End If
        End If

        'exit
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        Me.Dispose()
    End Sub
End Class
