' Prepares the application's working folder tree and database each time the main form is first
' shown, then sets the upload and date controls. The handler first makes sure the home folder
' exists, extracting the bundled archive when it is missing or its version file is older than 6.
' It then seeds default files and the work/release trees from the "orig" templates. One of three
' branches follows: a first run asks about area files and records the answer, a pending update
' marker merges new templates with the user's settings, and otherwise an old server configuration
' is converted into an ini file. It ends by pruning orphan database rows, syncing station display
' flags and restarting the application if an update was applied.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "変数定義"

#End Region

#Region "フォームロード"

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender">呼出元</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub frmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The wait cursor is reset only after the outer Try ends, so it is restored whether
        ' startup succeeds or an error is caught.
        Me.Cursor = Cursors.WaitCursor
        Try
            'パスの設定
            If gPath.Substring(gPath.Length - 1, 1) <> "\" Then
                ' gPath must be non-empty here, since Substring on a zero-length string fails; the
                ' trailing backslash lets every later path be built by plain concatenation.
                gPath = gPath & "\"
            End If

            'Logの設定
            cLog = New clsLog("DynamicHP.log", False)

            '状態の確認
            If Not Directory.Exists(gPath & gHomeDir) Then
                'ディレクトリが無い場合
                If File.Exists(gPath & "dyn.zip") Then
                    ' A missing home folder can only be rebuilt from the archive; if extraction
                    ' fails or the archive is absent, the form closes and the rest of startup is
                    ' skipped.
                    If Not dreamZip.dream_zip.unzip(gPath & "dyn.zip", gPath, Me.Left, Me.Width, Me.Top, Me.Height) Then
                        MsgBox("動作環境が正常に構築されていません。", vbOKOnly + vbCritical, "構成エラー")
                        Me.Close()
                        Exit Sub
                    End If
                Else
                    MsgBox("動作環境が正常に構築されていません。", vbOKOnly + vbCritical, "構成エラー")
                    Me.Close()
                    Exit Sub
                End If
            Else
                ' The version file decides whether the existing tree is refreshed from the
                ' archive; when the file is missing, the archive is always extracted again.
                If File.Exists(gPath & "dyn\orig\version") Then
                    Dim ver As String = cEnc.FileRead(gPath & "dyn\orig\version", False)
                    If ver <> "" Then
                        ' For example, a version file holding "5" triggers extraction, while "6"
                        ' keeps the tree as it is; non-numeric text makes CInt throw, which lands
                        ' in the outer Catch.
                        Dim verNo As Integer = CInt(ver)
                        If verNo < 6 AndAlso Not dreamZip.dream_zip.unzip(gPath & "dyn.zip", gPath, Me.Left, Me.Width, Me.Top, Me.Height) Then
                            MsgBox("動作環境が正常に構築されていません。", vbOKOnly + vbCritical, "構成エラー")
                            Me.Close()
                            Exit Sub
                        End If
                    End If
                Else
                    If Not dreamZip.dream_zip.unzip(gPath & "dyn.zip", gPath, Me.Left, Me.Width, Me.Top, Me.Height) Then
                        MsgBox("動作環境が正常に構築されていません。", vbOKOnly + vbCritical, "構成エラー")
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If


            'ディレクトリ属性の変更
            Dim dir As New DirectoryInfo(gPath & gHomeDir)
            ' The home folder is passed through this call before any file below is copied or
            ' written into it.
            RemoveReadonlyAttribute(dir)


            '初期ファイルのコピー
            If Not File.Exists(gPath & "dyn\design.xml") Then
                ' Defaults are copied only when the user copy is absent, so existing design and
                ' settings edits survive every restart.
                File.Copy(gPath & "dyn\orig\design.xml", gPath & "dyn\design.xml", True)
            End If
            If Not File.Exists(gPath & "dyn\settings.xml") Then
                File.Copy(gPath & "dyn\orig\settings.xml", gPath & "dyn\settings.xml", True)
            End If

            '初期ディレクトリの生成
            If Not Directory.Exists(gPath & "dyn\work\p") Then
                ' The work and release trees each get their own copy of the same templates, and a
                ' folder that already exists is never recopied.
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p", gPath & "dyn\work\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            End If
            If Not Directory.Exists(gPath & "dyn\release\p") Then
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p", gPath & "dyn\release\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            End If
            If Not Directory.Exists(gPath & "dyn\work\s") Then
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s", gPath & "dyn\work\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            End If
            If Not Directory.Exists(gPath & "dyn\release\s") Then
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s", gPath & "dyn\release\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            End If

            ' The absence of areas.xml marks a first run; the answer given here is stored, so the
            ' dialog is shown only once and the update branch below can reuse it.
            If Not File.Exists(gPath & "dyn\areas.xml") Then

                'エリア指定の場合の差分ファイルセット
                Using areas As New DataSet
                    Using t As New DataTable
                        t.Columns.Add("flag", System.Type.GetType("System.String"))
                        t.TableName = "Areas"
                        Using frm As New frmMsgBox
                            frm.ShowDialog()
                            ' Answering No selects the area variant: the flag becomes "1" and the
                            ' area-specific template folders are laid over the work, release and
                            ' secure trees.
                            If frm.DialogResult = Windows.Forms.DialogResult.No Then
                                t.Rows.Add("1")
                                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\p", gPath & "dyn\work\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\p", gPath & "dyn\release\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\s", gPath & "dyn\work\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\s", gPath & "dyn\release\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\secure\parts", gPath & "dyn\secure\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\areas\dyn\orig\secure\s\parts", gPath & "dyn\secure\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                            Else
                                t.Rows.Add("0")
                            End If
                        End Using
                        ' The table is added to the DataSet only after the dialog closes, so the
                        ' saved XML always has exactly one Areas row holding "1" or "0".
                        areas.Tables.Add(t)
                        areas.WriteXml(gPath & "dyn\areas.xml")
                    End Using
                End Using

            ElseIf File.Exists(gPath & "dyn\orig\update") Then
                'V1.2 - V1.6に上げた場合に差分を入れる
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p\parts", gPath & "dyn\work\p\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                ' The update marker file triggers this branch; it is deleted only after the whole
                ' handler finishes, so an interrupted run repeats the merge on the next start.
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p\parts", gPath & "dyn\release\p\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\parts", gPath & "dyn\work\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\parts", gPath & "dyn\release\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\secure\parts", gPath & "dyn\secure\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\secure\s\parts", gPath & "dyn\secure\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)

                Using areas As New DataSet
                    areas.ReadXml(gPath & "dyn\areas.xml")
                    ' Reads the flag written on first run; any non-zero value reapplies the area
                    ' overlay on top of the common parts just copied.
                    If CInt(areas.Tables("Areas").Rows(0).Item("flag").ToString) <> 0 Then
                        Dim add As String = ""
                        add = "\areas\dyn\orig"
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig" & add & "\p\parts", gPath & "dyn\work\p\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig" & add & "\p\parts", gPath & "dyn\release\p\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig" & add & "\s\parts", gPath & "dyn\work\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig" & add & "\s\parts", gPath & "dyn\release\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig" & add & "\secure\parts", gPath & "dyn\secure\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                        My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig" & add & "\secure\s\parts", gPath & "dyn\secure\s\parts", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                    End If
                End Using
                ' Script, style and image folders are refreshed from orig for both trees.
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p\js", gPath & "dyn\work\p\js", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p\js", gPath & "dyn\release\p\js", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\js", gPath & "dyn\work\s\js", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\js", gPath & "dyn\release\s\js", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\css", gPath & "dyn\work\s\css", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\css", gPath & "dyn\release\s\css", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p\images", gPath & "dyn\work\p\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                ' Copying release images into work and then work back into release brings images
                ' present in either tree into both.
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release\p\images", gPath & "dyn\work\p\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\work\p\images", gPath & "dyn\release\p\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\images", gPath & "dyn\work\s\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release\s\images", gPath & "dyn\work\s\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\work\s\images", gPath & "dyn\release\s\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)

                ' Both user CSVs are saved as _temp copies before the settings folders are
                ' recopied from orig, so the merge below can recover the user's values.
                If File.Exists(gPath & "dyn\work\p\settings\cond_base_settings.csv") Then File.Copy(gPath & "dyn\work\p\settings\cond_base_settings.csv", gPath & "dyn\work\p\settings\cond_base_settings_temp.csv", True)
                If File.Exists(gPath & "dyn\work\p\settings\fixedkey.csv") Then File.Copy(gPath & "dyn\work\p\settings\fixedkey.csv", gPath & "dyn\work\p\settings\fixedkey_temp.csv", True)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p\settings", gPath & "dyn\work\p\settings", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\p\settings", gPath & "dyn\release\p\settings", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\settings", gPath & "dyn\work\s\settings", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
                My.Computer.FileSystem.CopyDirectory(gPath & "dyn\orig\s\settings", gPath & "dyn\release\s\settings", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)

                If Not File.Exists(gPath & "dyn\parts\custom_footer.txt") Then
                    File.Copy(gPath & "dyn\orig\custom_footer.txt", gPath & "dyn\parts\custom_footer.txt", True)
                End If

                '項目のソート変更
                Dim S1, S2 As String
                ' The template CSV supplies the rows and their order, and the saved copy supplies
                ' the user's value for each key.
                S1 = ""
                S1 = cEnc.FileRead(gPath & "dyn\work\p\settings\cond_base_settings_temp.csv", False)
                S2 = ""
                S2 = cEnc.FileRead(gPath & "dyn\work\p\settings\cond_base_settings.csv", False)

                Dim sArr1() As String = Nothing
                Dim sArr As String() = Nothing
                sArr1 = Split(S1, vbCrLf)

                Dim sArr2() As String = Nothing
                Dim sArr0() As String = Nothing
                sArr2 = Split(S2, vbCrLf)
                Dim buff As String = ""
                ' For each non-empty template row, the first saved row with the same key replaces
                ' column 1; for example template "area,0" with saved "area,1" gives "area,1". Keys
                ' not in the template are dropped.
                For Each wd In sArr2
                    If wd <> "" Then
                        sArr0 = Split(wd, ",")
                        For Each wd1 In sArr1
                            sArr = Split(wd1, ",")
                            If sArr(0) = sArr0(0) Then
                                sArr0(1) = sArr(1)
                                Exit For
                            End If
                        Next
                        buff = buff & sArr0(0) & "," & sArr0(1) & vbCrLf
                    End If
                Next
                cEnc.FileWrite(gPath & "dyn\work\p\settings\cond_base_settings.csv", buff, False)


                ' Same merge for fixedkey.csv, but here columns 2 and 3 come from the saved row,
                ' while columns 0, 1 and 4 stay as the template has them.
                S1 = cEnc.FileRead(gPath & "dyn\work\p\settings\fixedkey_temp.csv", False)
                S2 = cEnc.FileRead(gPath & "dyn\work\p\settings\fixedkey.csv", False)

                sArr1 = Nothing
                sArr = Nothing
                sArr1 = Split(S1, vbCrLf)

                sArr2 = Nothing
                sArr0 = Nothing
                sArr2 = Split(S2, vbCrLf)
                buff = ""
                For Each wd In sArr2
                    If wd <> "" Then
                        sArr0 = Split(wd, ",")
                        For Each wd1 In sArr1
                            sArr = Split(wd1, ",")
                            If sArr(0) = sArr0(0) Then
                                sArr0(2) = sArr(2)
                                sArr0(3) = sArr(3)
                                Exit For
                            End If
                        Next
                        ' Every template row must have at least five comma-separated fields, or
                        ' indexing sArr0(4) throws and startup stops in the outer Catch.
                        buff = buff & sArr0(0) & "," & sArr0(1) & "," & sArr0(2) & "," & sArr0(3) & "," & sArr0(4) & vbCrLf
                    End If
                Next

                cEnc.FileWrite(gPath & "dyn\work\p\settings\fixedkey.csv", buff, False)


                'servers.xmlとacr.xmlの作成（必要な場合）
                Using frm As New frmServer
                    ' Each settings form is created hidden, loaded and saved at once, so its
                    ' stored files are rewritten with no window shown to the user.
                    frm.Visible = False
                    frm.InitSet()
                    frm.AllSave()
                    frm.Close()
                End Using
                Using frm As New frmSettings
                    frm.Visible = False
                    frm.InitSet()
                    frm.AllSave()
                    frm.Close()
                End Using
                Using frm As New frmDesign
                    frm.Visible = False
                    frm.InitSet()
                    frm.AllSave()
                    frm.Close()
                End Using

                ' The merged work CSVs become the release copies, and the temporary backups are
                ' removed only after that copy succeeds.
                File.Copy(gPath & "dyn\work\p\settings\cond_base_settings.csv", gPath & "dyn\release\p\settings\cond_base_settings.csv", True)
                File.Delete(gPath & "dyn\work\p\settings\cond_base_settings_temp.csv")
                File.Copy(gPath & "dyn\work\p\settings\fixedkey.csv", gPath & "dyn\release\p\settings\fixedkey.csv", True)
                File.Delete(gPath & "dyn\work\p\settings\fixedkey_temp.csv")

            Else
                'V2.2の変換
                If Not File.Exists(gPath & "dyn_srv.ini") Then

                    ' Conversion runs only while dyn_srv.ini is missing and both old XML files
                    ' exist.
                    If File.Exists(gPath & "dyn\srv.xml") And File.Exists(gPath & "dyn\acr.xml") Then
                        Dim srv As New DataSet
                        Dim ssv As String = ""
                        srv.ReadXml(gPath & "dyn\srv.xml")
                        If Not srv.Tables("domain") Is Nothing Then
                            ' The decrypted domain name is preferred; when it is empty or the
                            ' domain table is absent, the decrypted FTP server name is used
                            ' instead.
                            If cEnc.DecryptString(srv.Tables("domain").Rows(0).Item("name").ToString, "<ENCRYPTION_KEY>") <> "" Then
                                ssv = cEnc.DecryptString(srv.Tables("domain").Rows(0).Item("name").ToString, "<ENCRYPTION_KEY>")
                            Else
                                ssv = cEnc.DecryptString(srv.Tables("ftp").Rows(0).Item("sv").ToString, "<ENCRYPTION_KEY>")
                            End If
                        Else
                            ssv = cEnc.DecryptString(srv.Tables("ftp").Rows(0).Item("sv").ToString, "<ENCRYPTION_KEY>")
                        End If

                        ' The ini has [srv], [pc], [smf] and [account] sections; the PC and
                        ' smartphone detail-page addresses are built from the same server name
                        ' ssv.
                        Dim inidata As String = ""
                        inidata = "[srv]" & vbCrLf
                        inidata = inidata & "domain=" & Chr(34) & ssv & Chr(34) & vbCrLf
                        inidata = inidata & "[pc]" & vbCrLf
                        inidata = inidata & "detail=" & Chr(34) & "http://" & ssv & "/b/p/detail.php?bn=" & Chr(34) & vbCrLf
                        inidata = inidata & "[smf]" & vbCrLf
                        inidata = inidata & "detail=" & Chr(34) & "http://" & ssv & "/b/s/smf_det.php?bukken_no=" & Chr(34) & vbCrLf
                        ' The smartphone top link comes from links.xml when that file exists;
                        ' otherwise the key is written with an empty quoted value.
                        If File.Exists(gPath & "dyn\links.xml") Then
                            srv.Clear()
                            srv.Dispose()
                            srv = Nothing
                            srv = New DataSet
                            srv.ReadXml(gPath & "dyn\links.xml")
                            inidata = inidata & "top=" & Chr(34) & srv.Tables("TopSMF").Rows(0).Item("link").ToString & Chr(34) & vbCrLf
                        Else
                            inidata = inidata & "top=" & Chr(34) & Chr(34) & vbCrLf
                        End If
                        srv.Clear()
                        srv.Dispose()
                        srv = Nothing

                        srv = New DataSet
                        ' The account value is copied unquoted from the "show" column of the first
                        ' Create row.
                        srv.ReadXml(gPath & "dyn\acr.xml")
                        Dim accnt As String = ""
                        inidata = inidata & "[account]" & vbCrLf
                        inidata = inidata & "account=" & srv.Tables("Create").Rows(0).Item("show").ToString & vbCrLf
                        srv.Clear()
                        srv.Dispose()
                        srv = Nothing


                        ' With an empty server name no ini is written, so this conversion is tried
                        ' again on every start.
                        If ssv <> "" Then cEnc.FileWrite(gPath & "dyn_srv.ini", inidata, False)

                    End If
                End If

            End If

            ' The footer default is checked again here because only the update branch copies it
            ' earlier.
            If Not File.Exists(gPath & "dyn\parts\custom_footer.txt") Then
                File.Copy(gPath & "dyn\orig\custom_footer.txt", gPath & "dyn\parts\custom_footer.txt", True)
            End If

            ' The connection opened here is closed in Finally whether the cleanup succeeds or
            ' throws.
            Dim con As OleDbConnection = clsDB.OpenDB(False)
            Try
                ' 特色マスタの末端設定（削除)
                clsDB.UpdateData(con, "DELETE FROM Trait WHERE NOT EXISTS (SELECT * FROM 特色マスタ WHERE Trait.Origin_no = 特色マスタ.ID)", Nothing, False)

                ' おすすめ物件の末端設定（削除)
                clsDB.UpdateData(con, "DELETE FROM Recommend WHERE NOT EXISTS (SELECT * FROM B_物件 WHERE Recommend.Bukken_no = B_物件.物件番号 AND Recommend.Syubetu = B_物件.種別)", Nothing, False)

                ' 検索セットの末端設定（削除)
                clsDB.UpdateData(con, "DELETE FROM SearchConditions WHERE WebName = 'tokusyoku_id' AND NOT EXISTS (SELECT * FROM 特色マスタ WHERE SearchConditions.TextData1 = CStr(特色マスタ.ID))", Nothing, False)
                ' SearchConditions rows are pruned first, so sets left without any conditions are
                ' removed in the same pass.
                clsDB.UpdateData(con, "DELETE FROM SearchSet WHERE NOT EXISTS (SELECT * FROM SearchConditions WHERE SearchSet.SetID = SearchConditions.SetID)", Nothing, False)

                ' A missing stations.xml counts as not yet synced.
                Dim Sync As Boolean = False
                If File.Exists(gPath & "dyn\stations.xml") Then
                    Dim s As New DataSet
                    s.ReadXml(gPath & "dyn\stations.xml")
                    Sync = CBool(s.Tables("StationSync").Rows(0).Item("Sync").ToString)
                Else
                    Sync = False
                End If

                If Sync = False Then
                    '駅マスタ更新
                    Dim t As DataTable = clsDB.GetDataFromSql(con, "SELECT * FROM 駅名マスタ")
                    For Each dr As DataRow In t.Rows
                        ' Each station row has its HP display flags copied into the dynamic
                        ' display columns; the values are inserted into the SQL text exactly as
                        ' read, and Sync holds the result of the last update.
                        Sync = clsDB.UpdateData(con, "UPDATE 駅名マスタ SET 動的表示 = " & dr.Item("HP表示").ToString & ", 動的表示J = " & dr.Item("HP表示J").ToString & " WHERE 沿線番号 = " & dr.Item("沿線番号").ToString & " AND 駅番号 = " & dr.Item("駅番号").ToString, Nothing, False)
                    Next
                End If


            Catch ex As Exception
                ' The exception is rethrown after Finally closes the connection, and the outer
                ' Catch then logs it.
                Throw ex
            Finally
                clsDB.CloseDB(con)
            End Try

            '動的表示の初期アップロード設定
            If File.Exists(gPath & "dyn\fullupload") Then
                ' The fullupload marker forces a full upload by disabling the data-only option.
                rdbData.Enabled = False
                rdbFull.Checked = True
            Else
                rdbData.Enabled = True
                rdbData.Checked = True
            End If

            '日時の設定
            dtpUpdate.Value = Now()
            ' The next update date defaults to tomorrow and is limited to the range from now up to
            ' 14 days ahead.
            dtpNext.Value = Now.AddDays(1)
            dtpNext.MinDate = Now()
            dtpNext.MaxDate = Now.AddDays(14)

            If File.Exists(gPath & "dyn\date\rollback") Then
                If File.Exists(gPath & "dyn\date\backcount") Then
                    ' If backcount is below 1, or the file is missing, the rollback marker and the
                    ' last-upload record are both deleted.
                    Dim count As Integer = StringToInt(cEnc.FileRead(gPath & "dyn\date\backcount", False))
                    If count < 1 Then
                        'ロールバックデータにして復帰
                        File.Delete(gPath & "dyn\date\rollback")
                        If File.Exists(gPath & "dyn\date\lastupload") Then
                            File.Delete(gPath & "dyn\date\lastupload")
                        End If
                    End If
                Else
                    File.Delete(gPath & "dyn\date\rollback")
                    If File.Exists(gPath & "dyn\date\lastupload") Then
                        File.Delete(gPath & "dyn\date\lastupload")
                    End If
                End If
            End If
            ' The stored count is always rewritten from BackCount, whether or not a rollback
            ' marker existed.
            cEnc.FileWrite(gPath & "dyn\date\backcount", CStr(BackCount), False)

        Catch ex As Exception
            ' After an error the form stays open, and the remaining steps of startup are skipped.
            cLog.WriteLog("【エラー】【frmMain_Load】" & ex.Message)
            MsgBox("起動中にエラーが発生しました。", vbOKOnly + vbCritical, "起動エラー")
        End Try

        Me.Cursor = Cursors.Default

        'バージョンアップを行った場合にメッセージを出して再起動する
        If File.Exists(gPath & "dyn\orig\update") Then
            ' This check sits outside the Try, so the update message, marker deletion and restart
            ' happen even when startup reported an error.
            MsgBox("システムが更新されました。" & vbCrLf & "アプリケーションを再起動します。", vbOKOnly + vbInformation, "システム更新")
            File.Delete(gPath & "dyn\orig\update")
            Application.Restart()
        End If

    End Sub

#End Region

End Class
