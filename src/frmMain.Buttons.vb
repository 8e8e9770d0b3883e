' Handles the main form's buttons: each one opens a child dialog modally, owned by this form, and
' shows a wait cursor while it is open. Dialogs that accept the shared cLog are given it. Before
' the settings and design dialogs open, the release image folders for p and s are copied into the
' work tree under gPath. Design_Load keeps reopening the design dialog for as long as it returns
' ReLoad True, and writes areas.xml before each reopening.
Imports System.IO

Partial Public Class frmMain
    Inherits Form

#Region " Close Button Clicked "

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region " Settings Button Clicked "

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        Me.Cursor = Cursors.WaitCursor

        ' With UICancelOption.DoNothing, cancelling this copy does not raise an exception, so the
        ' dialog still opens.
        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release\p\images", gPath & "dyn\work\p\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release\s\images", gPath & "dyn\work\s\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
        Using fSettings As New frmSettings
            fSettings.cLog = Me.cLog
            ' ShowDialog blocks until the settings dialog closes, so Me.Show runs only after the
            ' dialog is gone.
            fSettings.ShowDialog(Me)
            Me.Show()
        End Using

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Design Button Clicked "

    Private Sub btnDesign_Click(sender As Object, e As EventArgs) Handles btnDesign.Click

        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release\p\images", gPath & "dyn\work\p\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release\s\images", gPath & "dyn\work\s\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
        ' Called with no argument, so the first design dialog starts with ReLoad False.
        Call Design_Load()

    End Sub

    ''' <summary>
    ''' flg seeds the dialog's ReLoad value, and the dialog can change it. When ReLoad comes back
    ''' True, the areas choice is recorded and the method calls itself with True, so the loop ends
    ''' only when a dialog closes with ReLoad False.
    ''' </summary>
    Private Sub Design_Load(Optional flg As Boolean = False)
        Dim bln As Boolean = flg

        Me.Cursor = Cursors.WaitCursor
        Using fDesign As New frmDesign
            fDesign.ReLoad = bln
            fDesign.cLog = Me.cLog
            fDesign.ShowDialog(Me)
            bln = fDesign.ReLoad
            Me.Show()
        End Using

        If bln = True Then
            If Not File.Exists(gPath & "dyn\areas.xml") Then File.Delete(gPath & "dyn\areas.xml")

            ' The written areas.xml holds one Areas table with a single string column, flag, and
            ' exactly one row.
            Using ds As New DataSet, dt As New DataTable
                dt.Columns.Add("flag", System.Type.GetType("System.String"))
                dt.TableName = "Areas"

                Using fMsgBox As New frmMsgBox
                    fMsgBox.ShowDialog()
                    ' A No answer stores flag "1" and copies the dyn\orig\areas folders into work
                    ' and release for p and s, and into the two secure parts folders. Any other
                    ' answer stores flag "0" and copies nothing.
                    If fMsgBox.DialogResult = DialogResult.No Then
                        dt.Rows.Add("1")
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\p", gPath & "dyn\work\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\p", gPath & "dyn\release\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\s", gPath & "dyn\work\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\s", gPath & "dyn\release\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\secure\parts", gPath & "dyn\secure\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\secure\s\parts", gPath & "dyn\secure\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                    Else
                        dt.Rows.Add("0")
                    End If
                End Using

                ds.Tables.Add(dt)
                ds.WriteXml(gPath & "dyn\areas.xml")
            End Using
            ' Each nested call sets the wait cursor again, and each outer call resets it to
            ' Default as the calls return.
            Call Design_Load(True)
        End If

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Server Button Clicked "

    Private Sub btnServer_Click(sender As Object, e As EventArgs) Handles btnServer.Click
        Me.Cursor = Cursors.WaitCursor

        Using fServer As New frmServer
            fServer.cLog = Me.cLog
            fServer.ShowDialog(Me)
            Me.Show()
        End Using

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " URL Button Clicked "

    Private Sub btnURL_Click(sender As Object, e As EventArgs) Handles btnURL.Click
        Me.Cursor = Cursors.WaitCursor

        ' Unlike the other dialogs, the URL dialog is not given cLog.
        Using fURL As New frmURL
            fURL.ShowDialog(Me)
            Me.Show()
        End Using

        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
