' Builds the website release from the local property database and the settings XML files, then
' publishes it by FTP or as a local export, and finally records the upload time. The single Click
' handler runs in a fixed order. It validates the server settings, then chooses a full or
' incremental export from the last-upload timestamp. It writes the property and master CSVs,
' renders the settings INI/CSV files and template parts, and regenerates the PHP connection files.
' It then closes the database and transfers the result. After a transfer the user must confirm the
' Web-DB update in frmWebUpd before images are sent and lastupload/rollback are rewritten. Any
' exception reaches the outer Catch, which logs it and shows one generic error dialog.
Imports System.Runtime.InteropServices '引数で渡す場合にこれが必要
Imports System.IO
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports dreamZip
Imports dream_tools
Imports dream_tools.cTEA



Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole export-and-upload pipeline. The user can stop it at the settings checks, at
    ''' the Ctrl+Alt confirmation or in the frmWebUpd dialog. The lastupload stamp advances only
    ''' when both the data and image transfers succeed, or when the local export succeeds and the
    ''' Web-DB update returns OK.
    ''' </summary>
    Private Sub btnUpload_Click(sender As System.Object, e As System.EventArgs) Handles btnUpload.Click

        Dim conn As System.Data.OleDb.OleDbConnection = Nothing
        Dim b As Boolean
        Dim sql As String = ""
        b = True
        ' The wait cursor is reset in the outer Finally, so every early Exit Sub inside the Try
        ' still restores the normal cursor.
        Me.Cursor = Cursors.WaitCursor
        ' The connection is opened before the outer Try, so the Finally at the end can close it on
        ' each exit path, including the early Exit Sub calls below.
        conn = clsDB.OpenDB(False)
        Try
            Dim ns_mode As Boolean

            '### ネットワーク復旧後のアップロード対応 mod start 20130311 ###
            Dim t_ng As Boolean = False

            ' A srv_check marker under dyn\orig blocks the export until the user re-saves the
            ' design, settings and server screens. Leaving here still passes through the outer
            ' Finally.
            If File.Exists(gPath & "dyn\orig\srv_check") Then
                MsgBox("システムが更新されました。" & vbNewLine & "[デザイン][各種設定][サーバ設定]を保存し直してください。" & vbNewLine & "各設定を保存し直すことにより、更新内容が反映されます。", MsgBoxStyle.Exclamation, "出力中止")
                Exit Sub
            End If

            ' Every FTP, SQL and SSL value listed below must be non-empty, and a missing srv.xml
            ' counts as incomplete too. A missing table or row raises an exception instead, which
            ' goes to the generic error dialog rather than the missing-settings message.
            If File.Exists(gPath & "dyn\srv.xml") Then
                Dim set_ds As New DataSet()
                Try

                    set_ds.ReadXml(gPath & "dyn\srv.xml")

                    ' Only emptiness is tested here; nothing is decrypted at this point, so a
                    ' value that decrypts to an empty string still passes this check.
                    If set_ds.Tables("ftp").Rows(0).Item("sv").ToString = "" Or _
                        set_ds.Tables("ftp").Rows(0).Item("nm").ToString = "" Or _
                        set_ds.Tables("ftp").Rows(0).Item("ps").ToString = "" Or _
                        set_ds.Tables("sql").Rows(0).Item("sv").ToString = "" Or _
                        set_ds.Tables("sql").Rows(0).Item("nm").ToString = "" Or _
                        set_ds.Tables("sql").Rows(0).Item("ps").ToString = "" Or _
                        set_ds.Tables("ssl").Rows(0).Item(0).ToString = "" Then

                        t_ng = True
                    End If

                Catch ex As Exception
                    ' Rethrowing hands the failure to the outer Catch, which logs it and shows the
                    ' data-output error dialog.
                    Throw ex

                Finally
                    set_ds.Clear()
                    set_ds.Dispose()
                    set_ds = Nothing

                End Try

            Else
                t_ng = True
            End If

            If t_ng Then
                MsgBox("サーバ設定が不足しています。" & vbNewLine & "出力を中止しました。", MsgBoxStyle.Exclamation, "出力中止")
                Exit Sub
            End If
            '### ネットワーク復旧後のアップロード対応 mod end 20130311 ###

            Dim last_update As Date
            ' Chooses between a full and an incremental export. Without a non-empty lastupload
            ' file, last_update stays Nothing (Date.MinValue), and the property query below gets
            ' no date filter.
            If File.Exists(gPath & "dyn\date\lastupload") Then
                Dim date_lastupload As String = cEnc.FileRead(gPath & "dyn\date\lastupload", False)
                If date_lastupload <> "" Then

                    ' ### ロールバック用に変更 mod start 20120531 ###
                    If File.Exists(gPath & "dyn\date\rollback") Then
                        ' The real last-upload time is used as the cutoff only when a rollback
                        ' file also exists. Otherwise the cutoff is pinned to the fixed literal
                        ' below, so every property edited after that literal is re-exported even
                        ' if an earlier run already sent it.
                        last_update = date_lastupload
                    Else
                        last_update = "2012/01/01 00:00:00"
                    End If
                    ' ### ロールバック用に変更 mod end 20120531 ###

                Else
                    last_update = Nothing
                End If
            Else
                last_update = Nothing
            End If

            ' Captured before any data is read. An edit saved while this export runs gets an 編集日
            ' later than this stamp, and the next incremental run picks it up once this value is
            ' stored as lastupload.
            Dim dt_nw As Date = Now()

            '通常転送モードの場合
            ns_mode = True
            ' Holding Ctrl and Alt together while clicking switches ns_mode to False after a
            ' Yes/No prompt whose default button is No. Answering No abandons the whole upload.
            ' Without the keys, ns_mode stays True, the mode the prompt calls mirroring upload.
            If (Control.ModifierKeys And Keys.Control) = Keys.Control And (Control.ModifierKeys And Keys.Alt) = Keys.Alt Then

                If MessageBox.Show("通常転送モードでアップロードします。" & vbCrLf & "ミラーリングアップロードより時間がかかります。" & vbCrLf & "続行しますか？", "転送方式確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    ns_mode = False
                Else
                    Exit Sub
                End If
            End If

            '### アップロードデータ作成処理を追加 mod start 20130301 ###
            '作成ファイル毎に古いものを削除
            File.Delete(gPath & "dyn\data\bukken.csv")
            File.Delete(gPath & "dyn\data\images.csv")
            File.Delete(gPath & "dyn\data\latlng.csv")
            File.Delete(gPath & "dyn\data\setudo.csv")
            File.Delete(gPath & "dyn\data\syohiyou.csv")

            '物件データ作成

            Dim bukken As CsvWrite = Nothing
            ' All five writers start as Nothing and are opened lazily, which is why the Finally
            ' tests each one before disposing it.
            Dim images As CsvWrite = Nothing
            Dim latlng As CsvWrite = Nothing
            Dim setudo As CsvWrite = Nothing
            Dim syohiyou As CsvWrite = Nothing

            Try

                Dim bukken_dt As DataTable = Nothing
                Dim images_dt As DataTable = Nothing
                Dim setudo_dt As DataTable = Nothing
                Dim syohiyou_dt As DataTable = Nothing

                ' Selects properties with HP公開 true, 物件分類 below 3 and 公開オプション 0 or 2. The LEFT
                ' OUTER JOIN keeps properties that have no 緯度経度マスタ row.
                sql = "SELECT * FROM B_物件 LEFT OUTER JOIN 緯度経度マスタ ON B_物件.物件番号 = 緯度経度マスタ.物件ID " & _
                        "WHERE HP公開 = true " & _
                        "AND 物件分類 < 3 " & _
                        "AND (公開オプション = 0 OR 公開オプション = 2)"

                ' On an incremental run only rows whose 編集日 is after the cutoff are exported. The
                ' cutoff is written as a #yyyy/MM/dd HH:mm:ss# date literal for the OleDb query.
                If last_update <> Nothing Then
                    sql = sql & " AND 編集日 > #" & last_update.ToString("yyyy/MM/dd HH:mm:ss") & "#"
                End If

                bukken_dt = clsDB.GetDataFromSql(conn, sql)

                If bukken_dt IsNot Nothing Then
                    If bukken_dt.Rows.Count > 0 Then
                        'CSVファイルオープン(新規作成)
                        bukken = New CsvWrite(gPath & "dyn\data\bukken.csv", False)

                        ' Each property yields one bukken.csv line and then its rows for
                        ' images.csv, latlng.csv, setudo.csv and syohiyou.csv. Lines in every file
                        ' therefore follow the same property order, with properties that have no
                        ' rows simply skipped.
                        For Each row As System.Data.DataRow In bukken_dt.Rows

                            bukken.write(CreateBukkenLine(row, conn))

                            ' The property number is inserted unquoted, so 物件番号 is compared as a
                            ' number. All the property's 画像マスタ rows go to CreateImagesLine in a
                            ' single call.
                            images_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM 画像マスタ WHERE 物件番号 = " & row.Item("物件番号").ToString)
                            If images_dt IsNot Nothing Then
                                If images_dt.Rows.Count > 0 Then
                                    ' images.csv is created on the first property that has image
                                    ' rows; later properties append to the same open writer.
                                    If images Is Nothing Then
                                        'CSVファイルオープン(新規作成)
                                        images = New CsvWrite(gPath & "dyn\data\images.csv", False)
                                    End If
                                    images.write(CreateImagesLine(images_dt))
                                End If
                            End If
                            images_dt.Clear()
                            images_dt.Dispose()
                            images_dt = Nothing

                            ' A latlng line is written only when the row's ID value is non-empty;
                            ' a DBNull ID converts to "" and is skipped.
                            If row.Item("ID").ToString <> "" Then

                                If latlng Is Nothing Then
                                    'CSVファイルオープン(新規作成)
                                    latlng = New CsvWrite(gPath & "dyn\data\latlng.csv", False)
                                End If
                                latlng.write(CreateLatLngLine(row))

                            End If

                            ' B_物件接道 rows are fetched in 表示順 order, so CreateSetudoLine receives
                            ' them in display order.
                            setudo_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM B_物件接道 WHERE 物件番号 = " & row.Item("物件番号").ToString & " ORDER BY 表示順 ASC")
                            If setudo_dt IsNot Nothing Then
                                If setudo_dt.Rows.Count > 0 Then
                                    If setudo Is Nothing Then
                                        'CSVファイルオープン(新規作成)
                                        setudo = New CsvWrite(gPath & "dyn\data\setudo.csv", False)
                                    End If
                                    setudo.write(CreateSetudoLine(setudo_dt))
                                End If
                            End If
                            setudo_dt.Clear()
                            setudo_dt.Dispose()
                            setudo_dt = Nothing

                            ' 諸費用マスタ rows are also passed in 表示順 order, one CreateSyohiyouLine
                            ' call per property.
                            syohiyou_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM 諸費用マスタ WHERE 物件番号 = " & row.Item("物件番号").ToString & " ORDER BY 表示順 ASC")
                            If syohiyou_dt IsNot Nothing Then
                                If syohiyou_dt.Rows.Count > 0 Then
                                    If syohiyou Is Nothing Then
                                        'CSVファイルオープン(新規作成)
                                        syohiyou = New CsvWrite(gPath & "dyn\data\syohiyou.csv", False)
                                    End If
                                    syohiyou.write(CreateSyohiyouLine(syohiyou_dt))
                                End If
                            End If
                            syohiyou_dt.Clear()
                            syohiyou_dt.Dispose()
                            syohiyou_dt = Nothing

                        Next

                    End If
                End If
                bukken_dt.Clear()
                bukken_dt.Dispose()
                bukken_dt = Nothing

            Catch ex As Exception
                ' The Finally below closes every writer that was opened before this rethrow
                ' reaches the outer handler, so partly written CSVs are not left open.
                Throw ex

            Finally

                'csvを閉じる
                If bukken IsNot Nothing Then bukken.Dispose()
                If images IsNot Nothing Then images.Dispose()
                If latlng IsNot Nothing Then latlng.Dispose()
                If setudo IsNot Nothing Then setudo.Dispose()
                If syohiyou IsNot Nothing Then syohiyou.Dispose()

            End Try

            ' bukken_del.csv is rebuilt on each run, but only an incremental run creates it. A
            ' full export sends every published property, so there is no removal list.
            File.Delete(gPath & "dyn\data\bukken_del.csv")

            '削除物件データの作成

            If last_update <> Nothing Then
                Try

                    ' Removals since the cutoff come from two sources. The first is properties
                    ' edited after it that now fail the main query's publish criteria, since this
                    ' WHERE is that criteria negated. The second is 物件削除履歴 rows with a later 削除日.
                    Dim sql_uki As String = "SELECT 物件番号 FROM B_物件 WHERE (HP公開 <> true OR 物件分類 >= 3 OR (公開オプション <> 0 AND 公開オプション <> 2)) AND 編集日 > #" & last_update.ToString("yyyy/MM/dd HH:mm:ss") & "#"
                    Dim sql_d As String = "SELECT 物件番号 FROM 物件削除履歴 WHERE 削除日 > #" & last_update.ToString("yyyy/MM/dd HH:mm:ss") & "#"
                    Dim uki_dt As DataTable = clsDB.GetDataFromSql(conn, sql_uki)
                    Dim d_dt As DataTable = clsDB.GetDataFromSql(conn, sql_d)

                    ' The file is written when either source has rows, and CreateBukkenDelLine
                    ' receives both tables together, even when one of them is empty.
                    If (uki_dt IsNot Nothing AndAlso uki_dt.Rows.Count > 0) _
                Or (d_dt IsNot Nothing AndAlso d_dt.Rows.Count > 0) Then

                        Dim b_del As CsvWrite

                        'CSVファイルオープン(新規作成)
                        b_del = New CsvWrite(gPath & "dyn\data\bukken_del.csv", False)

                        Try
                            b_del.write(CreateBukkenDelLine(uki_dt, d_dt))
                        Catch ex As Exception
                            Throw ex
                        Finally
                            b_del.Dispose()
                        End Try

                    End If

                    uki_dt.Clear()
                    uki_dt.Dispose()
                    uki_dt = Nothing
                    d_dt.Clear()
                    d_dt.Dispose()
                    d_dt = Nothing

                Catch ex As Exception
                    Throw ex
                Finally

                End Try
                
            End If

            '沿線駅マスタ作成
            File.Delete(gPath & "dyn\data\ensen.csv")
            File.Delete(gPath & "dyn\data\eki.csv")

            Try

                Dim ensen_dt As DataTable = Nothing
                Dim eki_dt As DataTable = Nothing

                ' Line and station masters are rebuilt in full, whatever the cutoff. ensen.csv is
                ' written only when rows exist, whereas eki.csv is written whenever the query
                ' returns a table, even an empty one.
                ensen_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM 沿線マスタ ORDER BY 沿線番号 ASC")
                If ensen_dt IsNot Nothing Then
                    If ensen_dt.Rows.Count > 0 Then
                        Dim en_c As New CsvWrite(gPath & "dyn\data\ensen.csv", False)
                        Try
                            en_c.write(CreateEnsenLine(ensen_dt))
                        Catch ex As Exception
                            Throw ex
                        Finally
                            en_c.Dispose()
                        End Try
                    End If
                End If
                ensen_dt.Clear()
                ensen_dt.Dispose()
                ensen_dt = Nothing

                ' Stations are ordered by 沿線番号 and then 駅番号, so each line's stations stay together
                ' in eki.csv.
                eki_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM 駅名マスタ ORDER BY 沿線番号 ASC, 駅番号 ASC")
                If eki_dt IsNot Nothing Then

                    Dim eki_c As New CsvWrite(gPath & "dyn\data\eki.csv", False)
                    Try
                        eki_c.write(CreateEkiLine(eki_dt))
                    Catch ex As Exception
                        Throw ex
                    Finally
                        eki_c.Dispose()
                    End Try

                End If
                eki_dt.Clear()
                eki_dt.Dispose()
                eki_dt = Nothing

            Catch ex As Exception
                Throw ex

            Finally

            End Try

            '間取りマスタ作成
            File.Delete(gPath & "dyn\data\madori.csv")

            Try

                Dim madori_dt As DataTable = Nothing

                ' The B_間取マスタ list is exported in full in 表示順 order, and madori.csv is written
                ' whenever a table comes back.
                madori_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM B_間取マスタ ORDER BY 表示順 ASC")
                If madori_dt IsNot Nothing Then

                    Dim m_c As New CsvWrite(gPath & "dyn\data\madori.csv", False)
                    Try
                        m_c.write(CreateMadoriLine(madori_dt))
                    Catch ex As Exception
                        Throw ex
                    Finally
                        m_c.Dispose()
                    End Try

                End If
                madori_dt.Clear()
                madori_dt.Dispose()
                madori_dt = Nothing

            Catch ex As Exception
                Throw ex

            Finally

            End Try

            'カテゴリー特色マスタ
            File.Delete(gPath & "dyn\data\category.csv")
            File.Delete(gPath & "dyn\data\trait.csv")

            Try

                Dim category_mst As DataTable = Nothing
                Dim trait_mst As DataTable = Nothing

                ' Category rows are sorted by Syubetu then Sort_no, and Trait rows by Syubetu,
                ' Category_no and Trait_no, so both CSVs come out grouped by Syubetu in sort
                ' order.
                category_mst = clsDB.GetDataFromSql(conn, "SELECT * FROM Category ORDER BY Syubetu ASC, Sort_no ASC")
                If category_mst IsNot Nothing Then
                    If category_mst.Rows.Count > 0 Then
                        Dim c_c As New CsvWrite(gPath & "dyn\data\category.csv", False)

                        Try
                            c_c.write(CreateCategoryLine(category_mst))
                        Catch ex As Exception
                            Throw ex
                        Finally
                            c_c.Dispose()
                        End Try
                    End If
                End If
                category_mst.Clear()
                category_mst.Dispose()
                category_mst = Nothing

                trait_mst = clsDB.GetDataFromSql(conn, "SELECT * FROM Trait ORDER BY Syubetu ASC, Category_no ASC, Trait_no ASC")
                If trait_mst IsNot Nothing Then
                    If trait_mst.Rows.Count > 0 Then
                        Dim t_c As New CsvWrite(gPath & "dyn\data\trait.csv", False)

                        Try
                            t_c.write(CreateTraitLine(trait_mst))
                        Catch ex As Exception
                            Throw ex
                        Finally
                            t_c.Dispose()
                        End Try
                    End If
                End If
                trait_mst.Clear()
                trait_mst.Dispose()
                trait_mst = Nothing

            Catch ex As Exception
                Throw ex

            Finally

            End Try

            'おすすめマスタ
            File.Delete(gPath & "dyn\data\recommend.csv")

            Try

                Dim recommend_mst As DataTable = Nothing

                ' Recommend rows are written in Sort_no order; with no rows, recommend.csv stays
                ' deleted.
                recommend_mst = clsDB.GetDataFromSql(conn, "SELECT * FROM Recommend ORDER BY Sort_no")
                If recommend_mst IsNot Nothing Then
                    If recommend_mst.Rows.Count > 0 Then
                        Dim r_c As New CsvWrite(gPath & "dyn\data\recommend.csv", False)

                        Try
                            r_c.write(CreateRecommendLine(recommend_mst))
                        Catch ex As Exception
                            Throw ex
                        Finally
                            r_c.Dispose()
                        End Try
                    End If
                End If
                recommend_mst.Clear()
                recommend_mst.Dispose()
                recommend_mst = Nothing

            Catch ex As Exception
                Throw ex

            Finally

            End Try

            'サーチセット
            File.Delete(gPath & "dyn\data\search_set.csv")

            Try

                Dim line As String
                ' CreateSearchLine takes no table here. An empty result leaves search_set.csv
                ' absent, because the old copy was deleted just above.
                line = CreateSearchLine()
                If line <> "" Then
                    Dim search_set As New CsvWrite(gPath & "dyn\data\search_set.csv", False)

                    Try
                        search_set.write(line)
                    Catch ex As Exception
                        Throw ex
                    Finally
                        search_set.Dispose()
                    End Try
                End If

            Catch ex As Exception
                Throw ex

            Finally

            End Try

            '業者マスタ
            File.Delete(gPath & "dyn\data\gyousya.csv")

            Try

                Dim gyousya_dt As DataTable = Nothing

                ' Only 業者マスタ rows with 業者種別 up to 3 are exported, ordered by 業者No.
                gyousya_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM 業者マスタ WHERE 業者種別 <= 3 ORDER BY 業者No")
                If gyousya_dt IsNot Nothing Then
                    If gyousya_dt.Rows.Count > 0 Then
                        Dim g_c As New CsvWrite(gPath & "dyn\data\gyousya.csv", False)
                        Try
                            g_c.write(CreateGyousyaLine(gyousya_dt))
                        Catch ex As Exception
                            Throw ex
                        Finally
                            g_c.Dispose()
                        End Try
                    End If
                End If
                gyousya_dt.Clear()
                gyousya_dt.Dispose()
                gyousya_dt = Nothing


            Catch ex As Exception
                Throw ex

            Finally

            End Try
            '### アップロードデータ作成処理を追加 mod end 20130301 ###

            '### faviconをコピーするよう、処理を追加 add start 20120709 ###
            File.Copy(gPath & "dyn\release\p\images\favicon.ico", gPath & "dyn\release\s\images\favicon.ico", True)
            File.Copy(gPath & "dyn\release\p\images\favicon.ico", gPath & "dyn\secure\images\favicon.ico", True)
            File.Copy(gPath & "dyn\release\p\images\favicon.ico", gPath & "dyn\secure\s\images\favicon.ico", True)

            ' Images go from release into work first, and then the work\p and work\s trees are
            ' copied into release. This order makes the work trees carry the current release
            ' images when they are copied back.
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release\p\images", gPath & "dyn\work\p\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\release\s\images", gPath & "dyn\work\s\images", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)

            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\work\p", gPath & "dyn\release\p", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            My.Computer.FileSystem.CopyDirectory(gPath & "dyn\work\s", gPath & "dyn\release\s", FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            '### faviconをコピーするよう、処理を追加 add end 20120709 ###

            '### キーのコピー add start 20120521 ###
            File.Copy(gPath & "dyn\release\p\settings\fixedkey.csv", gPath & "dyn\secure\t\settings\fixedkey.csv", True)
            '### キーのコピー add end 20120521 ###

            Dim update_txt As String = ""
            ' update.ini gets the two date-picker values formatted as yyyy年MM月dd日 under an
            ' [update] section, written to both the p and s release trees.
            update_txt = "[update]" & vbNewLine
            update_txt = update_txt & "update=" & dtpUpdate.Value.ToString("yyyy年MM月dd日") & vbNewLine
            update_txt = update_txt & "next=" & dtpNext.Value.ToString("yyyy年MM月dd日") & vbNewLine
            cEnc.FileWrite(gPath & "dyn\release\p\settings\update.ini", update_txt, False)
            cEnc.FileWrite(gPath & "dyn\release\s\settings\update.ini", update_txt, False)

            'updatedate.txt作成
            Dim updatedate As String = ""
            updatedate = cEnc.FileRead(gPath & "dyn\date\update_s.txt", False)
            cEnc.FileWrite(gPath & "dyn\release\s\parts\updatedate.txt", updatedate, False)

            '設定ファイルコピー
            Dim txt_d As String = ""
            Dim ds_d As New DataSet
            ' design.xml feeds map.ini and most dyn.ini sections. Each table is read at Rows(0),
            ' so a missing table or empty table throws and lands in the outer handler.
            ds_d.ReadXml(gPath & "dyn\design.xml")

            '### 物件マップパーツ出力処理用に処理を追加 add start 20120327 ###
            'map.ini作成
            txt_d = "[map]" & vbNewLine
            ' The show and list flags go through StringToBool, while limit is copied as plain
            ' text.
            txt_d = txt_d & "show=" & StringToBool(ds_d.Tables("Map").Rows(0).Item("show").ToString) & vbNewLine
            txt_d = txt_d & "list=" & StringToBool(ds_d.Tables("MapList").Rows(0).Item("show").ToString) & vbNewLine
            txt_d = txt_d & "limit=" & ds_d.Tables("MapList").Rows(0).Item("limit").ToString & vbNewLine
            cEnc.FileWrite(gPath & "dyn\release\p\settings\map.ini", txt_d, False)
            cEnc.FileWrite(gPath & "dyn\release\s\settings\map.ini", txt_d, False)

            '### 物件マップパーツ出力処理用に処理を追加 add end 20120327 ###

            'dyn.iniの作成
            Dim copyright As String = ""
            ' Each section string ends with vbNewLine, and the sections are later joined with
            ' another vbNewLine, leaving a blank line between sections. Text values are wrapped in
            ' double quotes.
            copyright = "[copyright]" & vbNewLine
            copyright = copyright & "copyright=""" & ds_d.Tables("CopyRight").Rows(0).Item("copyright").ToString & """" & vbNewLine
            Dim area As String = ""
            area = "[area]" & vbNewLine
            area = area & "area=""" & ds_d.Tables("Area").Rows(0).Item("name").ToString & """" & vbNewLine

            '### タグに表示する沿線・駅名の取得を設定ファイルからに変更 mod start 20120525 ###
            area = area & "linetitle=""" & cEnc.GetIniString(gPath & "B_System\B_SysCfg.ini", "Area", "TrainNm", "沿線") & """" & vbNewLine
            area = area & "stationtitle=""" & cEnc.GetIniString(gPath & "B_System\B_SysCfg.ini", "Area", "StationNm", "駅") & """" & vbNewLine
            '### タグに表示する沿線・駅名の取得を設定ファイルからに変更 mod end 20120525 ###

            Dim kind As String = ""
            Dim kind_dt As DataTable = Nothing
            ' kind_dt stays loaded until the template parts are rendered, because its 種別番号/種別
            ' pairs also fill the [[ %種別N% ]] tokens there. For example, 種別番号 3 with 種別 X gives
            ' kind3="X" here and later replaces [[ %種別3% ]] with X.
            kind_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM B_種別マスタ ORDER BY 種別番号")
            kind = "[kind]" & vbNewLine
            For Each row As System.Data.DataRow In kind_dt.Rows
                kind = kind & "kind" & row.Item("種別番号").ToString & "=""" & row.Item("種別").ToString & """" & vbNewLine
            Next
            Dim company As String = ""
            company = "[company]" & vbNewLine
            company = company & "company=""" & ds_d.Tables("Company").Rows(0).Item("name").ToString & """" & vbNewLine
            Dim tel As String = ""
            tel = "[tel]" & vbNewLine
            tel = tel & "tel=""" & ds_d.Tables("Tel").Rows(0).Item("number").ToString & """" & vbNewLine
            'add start 20130203
            Dim acr_ds As New DataSet
            ' acr.xml stays loaded until the dream.ini.php step, which also reads its FixedWord
            ' and AutoAcMail tables.
            acr_ds.ReadXml(gPath & "dyn\acr.xml")
            Dim account As String = ""
            account = "[account]" & vbNewLine
            ' account is copied raw, membershow is quoted, and notloginshow is converted with
            ' StringToBool.
            account = account & "account=" & acr_ds.Tables("Create").Rows(0).Item("show").ToString & vbNewLine
            account = account & "membershow=""" & acr_ds.Tables("Member").Rows(0).Item("restriction").ToString & """" & vbNewLine
            account = account & "notloginshow=" & StringToBool(acr_ds.Tables("Login").Rows(0).Item("show").ToString()) & vbNewLine

            ' ### 新規アカウント登録今後の流れページのパス設定方法を変更 mod start 20120827 ###
            account = account & "regurl=""" & acr_ds.Tables("Reg").Rows(0).Item("url").ToString() & """" & vbNewLine
            account = account & "regurl_s=""" & acr_ds.Tables("Reg").Rows(0).Item("url_s").ToString() & """" & vbNewLine
            ' ### 新規アカウント登録今後の流れページのパス設定方法を変更 mod end 20120827 ###

            '### 動的ページを静的化する処理のために、処理を追加 mod start 20120509 ###
            Dim stc As String = ""
            ' [static] holds the decrypted static path from srv.xml. If that file is absent, stc
            ' stays "" and its slot in dyn.ini is just an extra blank line.
            If File.Exists(gPath & "dyn\srv.xml") Then
                Dim set_ds As New DataSet()
                Try

                    set_ds.ReadXml(gPath & "dyn\srv.xml")

                    stc = "[static]" & vbNewLine
                    stc = stc & "staticpath=""" & cEnc.DecryptString(set_ds.Tables("static").Rows(0).Item("path").ToString(), "<ENCRYPTION_KEY>") & """" & vbNewLine


                Catch ex As Exception
                    Throw ex

                Finally
                    set_ds.Clear()
                    set_ds.Dispose()
                    set_ds = Nothing

                End Try

            End If
            '### 動的ページを静的化する処理のために、処理を追加 mod end 20120509 ###
            Dim date_show As String = ""
            date_show = "[dateshow]" & vbNewLine
            date_show = date_show & "dateshow=" & StringToBool(ds_d.Tables("DateShow").Rows(0).Item("show").ToString) & vbNewLine
            ' period comes from [Option] KakuninYotei in System\SysCfg.ini, with "14" passed as
            ' the default.
            date_show = date_show & "period=""" & cEnc.GetIniString(gPath & "System\SysCfg.ini", "Option", "KakuninYotei", "14") & """" & vbNewLine

            'add start 20111202
            Dim inq As String = ""
            inq = "[inquirytype]" & vbNewLine
            inq = inq & "inquirytype=" & StringToBool(ds_d.Tables("Inquiry").Rows(0).Item("detail").ToString()) & vbNewLine
            'add end 20111202

            Dim interests As String = ""
            interests = "[interests]" & vbNewLine
            interests = interests & "interests=""" & ds_d.Tables("Interests").Rows(0).Item("explan").ToString & """" & vbNewLine

            Dim loan As String = ""
            loan = "[loan]" & vbNewLine
            ' Five loan presets are read from tables Loan1 to Loan5. Each adds six keys suffixed
            ' with its number, so Loan3.rate becomes loanrate3, and a missing LoanN table throws.
            For i As Integer = 1 To 5
                loan = loan & "loanshow" & i.ToString & "=" & StringToBool(ds_d.Tables("Loan" & i.ToString).Rows(0).Item("show").ToString) & vbNewLine
                loan = loan & "loandeposit" & i.ToString & "=" & ds_d.Tables("Loan" & i.ToString).Rows(0).Item("deposit").ToString & vbNewLine
                loan = loan & "loanbonus" & i.ToString & "=" & ds_d.Tables("Loan" & i.ToString).Rows(0).Item("bonus").ToString & vbNewLine
                loan = loan & "loanrate" & i.ToString & "=" & ds_d.Tables("Loan" & i.ToString).Rows(0).Item("rate").ToString & vbNewLine
                loan = loan & "loanperiod" & i.ToString & "=" & ds_d.Tables("Loan" & i.ToString).Rows(0).Item("period").ToString & vbNewLine
                loan = loan & "bonusshow" & i.ToString & "=" & ds_d.Tables("Loan" & i.ToString).Rows(0).Item("bonusshow").ToString & vbNewLine
            Next


            '### リリースでは、動的ページ・静的ページ、すべてに設定ファイル出力。設定ファイル出力先のパスを修正。 mod start 20120416 ###
            cEnc.FileWrite(gPath & "dyn\release\p\settings\dyn.ini", copyright & vbNewLine & area & vbNewLine & kind & vbNewLine & company & vbNewLine & _
                           tel & vbNewLine & account & vbNewLine & stc & vbNewLine & date_show & vbNewLine & inq & vbNewLine & interests & vbNewLine & loan, False)
            ' The same dyn.ini text goes to release\p above, release\s here and secure\settings
            ' next. The secure\s and secure\t copies below list kind before area.
            cEnc.FileWrite(gPath & "dyn\release\s\settings\dyn.ini", copyright & vbNewLine & area & vbNewLine & kind & vbNewLine & company & vbNewLine & _
                           tel & vbNewLine & account & vbNewLine & stc & vbNewLine & date_show & vbNewLine & inq & vbNewLine & interests & vbNewLine & loan, False)
            '### リリースでは、動的ページ・静的ページ、すべてに設定ファイル出力。設定ファイル出力先のパスを修正。 mod end 20120416 ###

            '### ロックのかかった状態のファイル出力先を修正 mod start 20120427 ###
            cEnc.FileWrite(gPath & "dyn\secure\settings\dyn.ini", copyright & vbNewLine & area & vbNewLine & kind & vbNewLine & company & vbNewLine & _
                           tel & vbNewLine & account & vbNewLine & stc & vbNewLine & date_show & vbNewLine & inq & vbNewLine & interests & vbNewLine & loan, False)
            cEnc.FileWrite(gPath & "dyn\secure\s\settings\dyn.ini", copyright & vbNewLine & kind & vbNewLine & area & vbNewLine & company & vbNewLine & _
                           tel & vbNewLine & account & vbNewLine & stc & vbNewLine & date_show & vbNewLine & inq & vbNewLine & interests & vbNewLine & loan, False)
            cEnc.FileWrite(gPath & "dyn\secure\t\settings\dyn.ini", copyright & vbNewLine & kind & vbNewLine & area & vbNewLine & company & vbNewLine & _
                           tel & vbNewLine & account & vbNewLine & stc & vbNewLine & date_show & vbNewLine & inq & vbNewLine & interests & vbNewLine & loan, False)
            '### ロックのかかった状態のファイル出力先を修正 mod end 20120427 ###

            'dyn.xml内容クリア
            ds_d.Clear()
            ds_d.Dispose()
            ds_d = Nothing

            '設定ファイルコピー
            Dim ds_s As New DataSet
            ' settings.xml supplies the sender address and name shared by every mail template
            ' below. Each template is a CSV of quoted "key","value" pairs separated by CRLF.
            ds_s.ReadXml(gPath & "dyn\settings.xml")

            Dim s_adr As String
            s_adr = ds_s.Tables("MailAddress").Rows(0).Item("adr").ToString
            Dim mail_name As String = ds_s.Tables("MailAddress").Rows(0).Item("mailname").ToString
            'add start 20110406

            'reg_temp.csv作成
            Dim re_reg_temp As String
            ' In reg_temp.csv the [[ %reg_url% ]] token is appended on its own line inside the
            ' quoted re-body value.
            re_reg_temp = """to"",""" & s_adr & """" & vbCrLf
            re_reg_temp = re_reg_temp & """name"",""" & mail_name & """" & vbCrLf
            re_reg_temp = re_reg_temp & """re-subject"",""" & ds_s.Tables("RegTemp").Rows(0).Item("re-subject").ToString & """" & vbCrLf
            re_reg_temp = re_reg_temp & """re-body"",""" & ds_s.Tables("RegTemp").Rows(0).Item("re-body").ToString & vbCrLf & "[[ %reg_url% ]]" & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\secure\settings\reg_temp.csv", re_reg_temp, False)

            'reg_fix.csv作成
            Dim re_reg_fix As String
            re_reg_fix = """to"",""" & s_adr & """" & vbCrLf
            re_reg_fix = re_reg_fix & """name"",""" & mail_name & """" & vbCrLf
            ' In reg_fix.csv the subject and body are fixed literals; only re-subject and re-body
            ' come from RegCommit.
            re_reg_fix = re_reg_fix & """subject"",""" & "新規アカウント登録" & """" & vbCrLf
            re_reg_fix = re_reg_fix & """body"",""" & "新規アカウント登録がありました。" & """" & vbCrLf
            re_reg_fix = re_reg_fix & """re-subject"",""" & ds_s.Tables("RegCommit").Rows(0).Item("re-subject").ToString & """" & vbCrLf
            re_reg_fix = re_reg_fix & """re-body"",""" & ds_s.Tables("RegCommit").Rows(0).Item("re-body").ToString & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\secure\settings\reg_fix.csv", re_reg_fix, False)

            'ac_n.csv作成
            Dim re_ac_n As String
            re_ac_n = """from"",""" & s_adr & """" & vbCrLf
            re_ac_n = re_ac_n & """name"",""" & mail_name & """" & vbCrLf
            re_ac_n = re_ac_n & """subject"",""" & ds_s.Tables("AcNameReq").Rows(0).Item("subject").ToString & """" & vbCrLf
            ' A blank line and an アカウント名 line carrying [[ %account_name% ]] are appended inside
            ' the quoted body.
            re_ac_n = re_ac_n & """body"",""" & ds_s.Tables("AcNameReq").Rows(0).Item("body").ToString & vbCrLf & vbCrLf & "アカウント名：[[ %account_name% ]]" & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\secure\settings\ac_n.csv", re_ac_n, False)

            'ac_adr.csv作成
            Dim re_ac_adr As String
            re_ac_adr = """from"",""" & s_adr & """" & vbCrLf
            re_ac_adr = re_ac_adr & """name"",""" & mail_name & """" & vbCrLf
            re_ac_adr = re_ac_adr & """subject"",""" & ds_s.Tables("AdrReq").Rows(0).Item("subject").ToString & """" & vbCrLf
            ' The [[ %dem_url% ]] token is added on a new line at the end of the AdrReq body;
            ' ac_p.csv below does the same with PwdReq.
            re_ac_adr = re_ac_adr & """body"",""" & ds_s.Tables("AdrReq").Rows(0).Item("body").ToString & vbCrLf & "[[ %dem_url% ]]" & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\secure\settings\ac_adr.csv", re_ac_adr, False)

            'ac_adr_e.csv作成
            Dim re_ac_adr_e As String
            re_ac_adr_e = """from"",""" & s_adr & """" & vbCrLf
            re_ac_adr_e = re_ac_adr_e & """name"",""" & mail_name & """" & vbCrLf
            re_ac_adr_e = re_ac_adr_e & """subject"",""" & ds_s.Tables("AdrCommit").Rows(0).Item("subject").ToString & """" & vbCrLf
            re_ac_adr_e = re_ac_adr_e & """body"",""" & ds_s.Tables("AdrCommit").Rows(0).Item("body").ToString & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\secure\settings\ac_adr_e.csv", re_ac_adr_e, False)

            'ac_p.csv作成
            Dim re_ac_p As String
            re_ac_p = """from"",""" & s_adr & """" & vbCrLf
            re_ac_p = re_ac_p & """name"",""" & mail_name & """" & vbCrLf
            re_ac_p = re_ac_p & """subject"",""" & ds_s.Tables("PwdReq").Rows(0).Item("subject").ToString & """" & vbCrLf
            re_ac_p = re_ac_p & """body"",""" & ds_s.Tables("PwdReq").Rows(0).Item("body").ToString & vbCrLf & "[[ %dem_url% ]]" & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\secure\settings\ac_p.csv", re_ac_p, False)

            'ac_e.csv作成
            Dim re_ac_e As String
            re_ac_e = """from"",""" & s_adr & """" & vbCrLf
            re_ac_e = re_ac_e & """name"",""" & mail_name & """" & vbCrLf
            re_ac_e = re_ac_e & """subject"",""" & ds_s.Tables("PwdCommit").Rows(0).Item("subject").ToString & """" & vbCrLf
            re_ac_e = re_ac_e & """body"",""" & ds_s.Tables("PwdCommit").Rows(0).Item("body").ToString & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\secure\settings\ac_e.csv", re_ac_e, False)
            'add end 20110406
            'inquiry.csv作成

            '### 問合せのメール設定が反映されない兆候を修正 mod start 20120907 ####
            Dim txt_inq As String
            ' Inquiry feeds the p and secure copies of inquiry.csv, while InquirySmf below feeds
            ' the s and secure\s copies.
            txt_inq = """to"",""" & s_adr & """" & vbCrLf
            txt_inq = txt_inq & """name"",""" & mail_name & """" & vbCrLf
            txt_inq = txt_inq & """subject"",""" & ds_s.Tables("Inquiry").Rows(0).Item("subject").ToString & """" & vbCrLf
            txt_inq = txt_inq & """re-subject"",""" & ds_s.Tables("Inquiry").Rows(0).Item("re-subject").ToString & """" & vbCrLf
            txt_inq = txt_inq & """re-body"",""" & ds_s.Tables("Inquiry").Rows(0).Item("re-body").ToString & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\release\p\settings\inquiry.csv", txt_inq, False)
            cEnc.FileWrite(gPath & "dyn\secure\settings\inquiry.csv", txt_inq, False)
            '### 問合せのメール設定が反映されない兆候を修正 mod end 20120907 ###

            'inquiry.csv作成
            Dim txt_inq_smf As String
            txt_inq_smf = """to"",""" & s_adr & """" & vbCrLf
            txt_inq_smf = txt_inq_smf & """name"",""" & mail_name & """" & vbCrLf
            txt_inq_smf = txt_inq_smf & """subject"",""" & ds_s.Tables("InquirySmf").Rows(0).Item("subject").ToString & """" & vbCrLf
            txt_inq_smf = txt_inq_smf & """re-subject"",""" & ds_s.Tables("InquirySmf").Rows(0).Item("re-subject").ToString & """" & vbCrLf
            txt_inq_smf = txt_inq_smf & """re-body"",""" & ds_s.Tables("InquirySmf").Rows(0).Item("re-body").ToString & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\release\s\settings\inquiry.csv", txt_inq_smf, False)
            cEnc.FileWrite(gPath & "dyn\secure\s\settings\inquiry.csv", txt_inq_smf, False)


            'sign.csv作成
            Dim txt_sign As String
            ' Sign goes to secure and release\p; txt_sign is then reused for SignSmf, which goes
            ' to release\s and secure\s.
            txt_sign = """sign"",""" & ds_s.Tables("Sign").Rows(0).Item("sign").ToString & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\secure\settings\sign.csv", txt_sign, False)
            cEnc.FileWrite(gPath & "dyn\release\p\settings\sign.csv", txt_sign, False)
            txt_sign = """sign"",""" & ds_s.Tables("SignSmf").Rows(0).Item("sign").ToString & """" & vbCrLf
            cEnc.FileWrite(gPath & "dyn\release\s\settings\sign.csv", txt_sign, False)
            cEnc.FileWrite(gPath & "dyn\secure\s\settings\sign.csv", txt_sign, False)

            'dyn.xml内容クリア
            ds_s.Clear()
            ds_s.Dispose()
            ds_s = Nothing

            '### 検索条件のデフォルト値設定ファイルを追加 add start 20120705 ###
            Dim cond_d_set As String = cEnc.FileRead(gPath + "dyn\release\p\" + "\settings\cond_base_settings.csv", False)

            Dim lines() As String = Nothing
            Dim words() As String = Nothing
            Dim key As String
            Dim d() As String
            Dim sb_out As String = ""
            Dim sb2_out As String = ""
            Dim sb3_out As String = ""
            Dim sb4_out As String = ""
            Dim i2 As Integer

            ' Each line is split on commas, and quotes are stripped from the first field; only the
            ' "sb" key is used. Its second field is a /-separated list of type codes. Codes 0-2
            ' feed sb_out and sb2_out, and codes 3-4 feed sb3_out and sb4_out. For example,
            ' "sb","0/2/4" gives radios and links for 0 and 2 in the first pair, and for 4 in the
            ' second.
            lines = Split(cond_d_set, vbNewLine)
            For i As Integer = 0 To lines.Length - 1

                words = Split(lines(i), ",")
                key = Replace(words(0), """", "")

                Select Case key
                    Case "sb"
                        d = Split(Replace(words(1), """", ""), "/")
                        For i2 = 0 To d.Length - 1
                            ' Codes outside 0-4 match no Case and are ignored, while a non-numeric
                            ' code makes CInt throw into the outer handler.
                            Select Case CInt(d(i2))
                                Case 0
                                    ' Each radio carries [[ %選択駅% ]], [[ %sbN_sel% ]] and [[ %種別N%
                                    ' ]] tokens. Only the 種別 tokens are replaced in this handler;
                                    ' the others stay in the written part.
                                    sb_out = sb_out & "              <label><input type=""radio"" name=""sb"" value=""0"" onclick=""cond_change('0','[[ %選択駅% ]]');""[[ %sb0_sel% ]]>[[ %種別0% ]]</label>" & vbNewLine
                                    sb2_out = sb2_out & "    <li class=""link_arrow"">" & vbNewLine
                                    sb2_out = sb2_out & "      <a href=""./search.php?sb=0"" title=""[[ %種別0% ]] 物件"">[[ %種別0% ]]</a>" & vbNewLine
                                    sb2_out = sb2_out & "    </li>" & vbNewLine
                                Case 1
                                    sb_out = sb_out & "              <label><input type=""radio"" name=""sb"" value=""1"" onclick=""cond_change('1','[[ %選択駅% ]]');""[[ %sb1_sel% ]]>[[ %種別1% ]]</label>" & vbNewLine
                                    sb2_out = sb2_out & "    <li class=""link_arrow"">" & vbNewLine
                                    sb2_out = sb2_out & "      <a href=""./search.php?sb=1"" title=""[[ %種別1% ]] 物件"">[[ %種別1% ]]</a>" & vbNewLine
                                    sb2_out = sb2_out & "    </li>" & vbNewLine
                                Case 2
                                    sb_out = sb_out & "              <label><input type=""radio"" name=""sb"" value=""2"" onclick=""cond_change('2','[[ %選択駅% ]]');""[[ %sb2_sel% ]]>[[ %種別2% ]]</label>" & vbNewLine
                                    sb2_out = sb2_out & "    <li class=""link_arrow"">" & vbNewLine
                                    sb2_out = sb2_out & "      <a href=""./search.php?sb=2"" title=""[[ %種別2% ]] 物件"">[[ %種別2% ]]</a>" & vbNewLine
                                    sb2_out = sb2_out & "    </li>" & vbNewLine
                                Case 3
                                    sb3_out = sb3_out & "              <label><input type=""radio"" name=""sb"" value=""3"" onclick=""cond_change('3','[[ %選択駅% ]]');""[[ %sb3_sel% ]]>[[ %種別3% ]]</label>" & vbNewLine
                                    sb4_out = sb4_out & "    <li class=""link_arrow"">" & vbNewLine
                                    sb4_out = sb4_out & "      <a href=""./search.php?sb=3"" title=""[[ %種別3% ]] 物件"">[[ %種別3% ]]</a>" & vbNewLine
                                    sb4_out = sb4_out & "    </li>" & vbNewLine
                                Case 4
                                    sb3_out = sb3_out & "              <label><input type=""radio"" name=""sb"" value=""4"" onclick=""cond_change('4','[[ %選択駅% ]]');""[[ %sb4_sel% ]]>[[ %種別4% ]]</label>" & vbNewLine
                                    sb4_out = sb4_out & "    <li class=""link_arrow"">" & vbNewLine
                                    sb4_out = sb4_out & "      <a href=""./search.php?sb=4"" title=""[[ %種別4% ]] 物件"">[[ %種別4% ]]</a>" & vbNewLine
                                    sb4_out = sb4_out & "    </li>" & vbNewLine
                            End Select
                        Next
                End Select
            Next

            '## right_cond_sb_seg.txt
            Dim cond_sb_set As String = ""
            ' right_cond_sb_set.txt receives the 0-2 radios and right_cond_sb_set2.txt the 3-4
            ' radios. Both then have each [[ %種別N% ]] replaced with the B_種別マスタ name before being
            ' written to release\p\parts.
            cond_sb_set = cEnc.FileRead(gPath & "dyn\parts\right_cond_sb_set.txt", False)
            cond_sb_set = Replace(cond_sb_set, "[[ %種別ラジオ% ]]", sb_out)
            For Each row As DataRow In kind_dt.Rows
                cond_sb_set = Replace(cond_sb_set, "[[ %種別" & row.Item("種別番号").ToString & "% ]]", row.Item("種別").ToString)
            Next
            cEnc.FileWrite(gPath & "dyn\release\p\parts\right_cond_sb_set.txt", cond_sb_set, False)

            '## right_cond_sb_seg2.txt
            cond_sb_set = cEnc.FileRead(gPath & "dyn\parts\right_cond_sb_set2.txt", False)
            cond_sb_set = Replace(cond_sb_set, "[[ %種別ラジオ% ]]", sb3_out)
            For Each row As DataRow In kind_dt.Rows
                cond_sb_set = Replace(cond_sb_set, "[[ %種別" & row.Item("種別番号").ToString & "% ]]", row.Item("種別").ToString)
            Next
            cEnc.FileWrite(gPath & "dyn\release\p\parts\right_cond_sb_set2.txt", cond_sb_set, False)

            '## type_set.txt
            cond_sb_set = cEnc.FileRead(gPath & "dyn\parts\type_set.txt", False)
            Dim type1 As String = ""
            ' type_set1.txt is loaded only when codes 0-2 produced links, and type_set2.txt only
            ' when codes 3-4 did. Otherwise the [[ %居住用% ]] or [[ %事業用% ]] slot is replaced with
            ' an empty string.
            If sb2_out <> "" Then
                type1 = cEnc.FileRead(gPath & "dyn\parts\type_set1.txt", False)
                type1 = Replace(type1, "[[ %種別% ]]", sb2_out)
            End If
            Dim type2 As String = ""
            If sb4_out <> "" Then
                type2 = cEnc.FileRead(gPath & "dyn\parts\type_set2.txt", False)
                type2 = Replace(type2, "[[ %種別% ]]", sb4_out)
            End If
            cond_sb_set = Replace(cond_sb_set, "[[ %居住用% ]]", type1)
            cond_sb_set = Replace(cond_sb_set, "[[ %事業用% ]]", type2)
            For Each row As DataRow In kind_dt.Rows
                cond_sb_set = Replace(cond_sb_set, "[[ %種別" & row.Item("種別番号").ToString & "% ]]", row.Item("種別").ToString)
            Next

            '## 条件セットを作成
            Dim search_cond_set As String = ""
            Dim search_set_dt As DataTable = Nothing

            Try
                ' The two queries are combined so that sets with Syubetu below 3 come first and
                ' those above 2 follow, each part in SortNo order. Merge adds the second result's
                ' rows to the first table.
                search_set_dt = clsDB.GetDataFromSql(conn, "SELECT * FROM SearchSet WHERE ShowHP = True AND Syubetu < 3 ORDER BY SortNo ASC")
                search_set_dt.Merge(clsDB.GetDataFromSql(conn, "SELECT * FROM SearchSet WHERE ShowHP = True AND Syubetu > 2 ORDER BY SortNo ASC"))

                If search_set_dt IsNot Nothing Then

                    search_cond_set = cEnc.FileRead(gPath & "dyn\parts\type_set3.txt", False)
                    Dim sb_set_out As String = ""
                    For Each row As DataRow In search_set_dt.Rows
                        sb_set_out = sb_set_out & "    <li class=""link_arrow"">" & vbNewLine

                        ' An icon img tag is emitted only when SetIcon<SetID>.png exists in
                        ' release\s\images; for example, SetID 5 needs SetIcon5.png. Each link
                        ' passes sb=Syubetu and tm=SetID to search.php.
                        If File.Exists(gPath & "dyn\release\s\images\" & "SetIcon" & row.Item("SetID").ToString() & ".png") Then
                            sb_set_out = sb_set_out & "      <img src=""./images/" & "SetIcon" & row.Item("SetID").ToString() & ".png" & """>" & vbNewLine
                        End If
                        sb_set_out = sb_set_out & "      <a href=""./search.php?sb=" & row.Item("Syubetu").ToString & "&tm=" & row.Item("SetID").ToString & """ title=""" & row.Item("SetName").ToString & """>" & row.Item("SetName").ToString & "</a>" & vbNewLine
                        sb_set_out = sb_set_out & "    </li>" & vbNewLine
                    Next
                    search_cond_set = Replace(search_cond_set, "[[ %検索条件% ]]", sb_set_out)

                    ' The replacement is nested: the set list fills [[ %検索条件% ]] in type_set3.txt,
                    ' and that result then fills the same token in type_set.txt.
                    cond_sb_set = Replace(cond_sb_set, "[[ %検索条件% ]]", search_cond_set)

                Else
                    cond_sb_set = Replace(cond_sb_set, "[[ %検索条件% ]]", "")
                End If

            Catch ex As Exception
                Throw ex

            Finally
                search_set_dt.Clear()
                search_set_dt.Dispose()
                search_set_dt = Nothing
            End Try

            ' The assembled type_set.txt is written only to release\s\parts, and the base
            ' conditions file is then mirrored from p to s.
            cEnc.FileWrite(gPath & "dyn\release\s\parts\type_set.txt", cond_sb_set, False)

            File.Copy(gPath & "dyn\release\p\" + "\settings\cond_base_settings.csv", gPath & "dyn\release\s\" + "\settings\cond_base_settings.csv", True)

            ' kind_dt is released only here, after its last use in the three part templates above.
            kind_dt.Clear()
            kind_dt.Dispose()
            kind_dt = Nothing

            '### リンク設定ファイル作成追加 add start 20120611 ###
            Dim links_ds As New DataSet
            ' links.xml supplies two link sets: the *PC tables go to release\p and secure, and the
            ' *SMF tables go to release\s and secure\s.
            links_ds.ReadXml(gPath & "dyn\links.xml")

            Dim lnk_txt_p As String = ""
            lnk_txt_p = "[Link]" & vbNewLine
            lnk_txt_p = lnk_txt_p & "top=""" & links_ds.Tables("TopPC").Rows(0).Item("link").ToString & """" & vbNewLine
            lnk_txt_p = lnk_txt_p & "inq=""" & links_ds.Tables("InqPC").Rows(0).Item("link").ToString & """" & vbNewLine
            lnk_txt_p = lnk_txt_p & "resp=""" & links_ds.Tables("RespPC").Rows(0).Item("link").ToString & """" & vbNewLine
            lnk_txt_p = lnk_txt_p & "priva=""" & links_ds.Tables("PrivaPC").Rows(0).Item("link").ToString & """" & vbNewLine
            lnk_txt_p = lnk_txt_p & "corp=""" & links_ds.Tables("CorpPC").Rows(0).Item("link").ToString & """" & vbNewLine
            Dim lnk_txt_s As String = ""
            lnk_txt_s = "[Link]" & vbNewLine
            lnk_txt_s = lnk_txt_s & "top=""" & links_ds.Tables("TopSMF").Rows(0).Item("link").ToString & """" & vbNewLine
            lnk_txt_s = lnk_txt_s & "inq=""" & links_ds.Tables("InqSMF").Rows(0).Item("link").ToString & """" & vbNewLine
            lnk_txt_s = lnk_txt_s & "resp=""" & links_ds.Tables("RespSMF").Rows(0).Item("link").ToString & """" & vbNewLine
            lnk_txt_s = lnk_txt_s & "priva=""" & links_ds.Tables("PrivaSMF").Rows(0).Item("link").ToString & """" & vbNewLine
            lnk_txt_s = lnk_txt_s & "corp=""" & links_ds.Tables("CorpSMF").Rows(0).Item("link").ToString & """" & vbNewLine
            cEnc.FileWrite(gPath & "dyn\release\p\settings\link.ini", lnk_txt_p, False)
            cEnc.FileWrite(gPath & "dyn\release\s\settings\link.ini", lnk_txt_s, False)
            cEnc.FileWrite(gPath & "dyn\secure\settings\link.ini", lnk_txt_p, False)
            cEnc.FileWrite(gPath & "dyn\secure\s\settings\link.ini", lnk_txt_s, False)
            '### リンク設定ファイル作成追加 add end 20120611 ###

            '### 物件一覧パーツ再作成時に、物件一覧パーツが静的ページにコピーされない不具合修正 add start 20120618 ###
            For Each foundFile As String In Directory.GetFiles(gPath & "dyn\release\p", "*.html", SearchOption.TopDirectoryOnly)
                File.Delete(foundFile)
            Next
            '### 物件一覧パーツ再作成時に、物件一覧パーツが静的ページにコピーされない不具合修正 add end 20120618 ###

            '### custom_footer.txtのコピー処理の追加 add start 20121105 ###
            Dim cstf As String = ""
            ' custom_footer.txt is copied unchanged from dyn\parts into release\p\parts.
            cstf = cEnc.FileRead(gPath & "dyn\parts\custom_footer.txt", False)
            cEnc.FileWrite(gPath & "dyn\release\p\parts\custom_footer.txt", cstf, False)
            '### custom_footer.txtのコピー処理の追加 add end 20121105 ###

            'src/my_connect.php更新処理追加 add start 20120629
            If File.Exists(gPath & "dyn\srv.xml") Then
                Dim set_ds As New DataSet()
                Try

                    set_ds.ReadXml(gPath & "dyn\srv.xml")

                    ' An ssl type of exactly "1" writes ssl=<name> to all four settings folders;
                    ' any other value writes an empty ssl= line.
                    If set_ds.Tables("ssl").Rows(0).Item("type").ToString = "1" Then
                        cEnc.FileWrite(gPath & "dyn\release\p\settings\ssl.ini", "ssl=" & set_ds.Tables("ssl").Rows(0).Item("name").ToString, False)
                        cEnc.FileWrite(gPath & "dyn\release\s\settings\ssl.ini", "ssl=" & set_ds.Tables("ssl").Rows(0).Item("name").ToString, False)
                        cEnc.FileWrite(gPath & "dyn\secure\settings\ssl.ini", "ssl=" & set_ds.Tables("ssl").Rows(0).Item("name").ToString, False)
                        cEnc.FileWrite(gPath & "dyn\secure\s\settings\ssl.ini", "ssl=" & set_ds.Tables("ssl").Rows(0).Item("name").ToString, False)
                    Else
                        cEnc.FileWrite(gPath & "dyn\release\p\settings\ssl.ini", "ssl=", False)
                        cEnc.FileWrite(gPath & "dyn\release\s\settings\ssl.ini", "ssl=", False)
                        cEnc.FileWrite(gPath & "dyn\secure\settings\ssl.ini", "ssl=", False)
                        cEnc.FileWrite(gPath & "dyn\secure\s\settings\ssl.ini", "ssl=", False)
                    End If

                    Dim conct As String = ""
                    conct = cEnc.FileRead(gPath & "dyn\connect\my_connect.php", False)
                    ' The server token takes the decrypted svt when it is non-empty, else sv.
                    ' Database names use bdb or cdb when set; otherwise they default to "dreamb_"
                    ' or "dreamc_" followed by the decrypted user name, so user abc yields
                    ' dreamb_abc.
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("svt").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %server% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("svt").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %server% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("sv").ToString(), "<ENCRYPTION_KEY>"))
                    End If
                    conct = Replace(conct, "[[ %user% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    conct = Replace(conct, "[[ %password% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("ps").ToString(), "<ENCRYPTION_KEY>"))
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("bdb").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %db_name_b% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("bdb").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %db_name_b% ]]", "dreamb_" & cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    End If
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("cdb").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %db_name_c% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("cdb").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %db_name_c% ]]", "dreamc_" & cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    End If

                    ' One rendered main connection file goes to six destinations. In secure and
                    ' secure\s it is saved as my_connect_e.php, because their my_connect.php is
                    ' filled from the account template below.
                    cEnc.FileWrite(gPath & "dyn\src\p\src\my_connect.php", conct, False)
                    cEnc.FileWrite(gPath & "dyn\src\s\src\my_connect.php", conct, False)
                    cEnc.FileWrite(gPath & "dyn\data\my_connect.php", conct, False)
                    cEnc.FileWrite(gPath & "dyn\secure\src\my_connect_e.php", conct, False)
                    cEnc.FileWrite(gPath & "dyn\secure\s\src\my_connect_e.php", conct, False)
                    '### メール設定・新規アカウント登録情報取得をdreamcdbから取得するよう修正 mod start 20121122 ###
                    cEnc.FileWrite(gPath & "dyn\secure\t\src\my_connect.php", conct, False)
                    '### メール設定・新規アカウント登録情報取得をdreamcdbから取得するよう修正 mod end 20121122 ###

                    'アカウントデータ用のDB接続設定
                    conct = cEnc.FileRead(gPath & "dyn\connect\my_connect_ac.php", False)
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("svt").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %server% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("svt").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %server% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("sv").ToString(), "<ENCRYPTION_KEY>"))
                    End If
                    conct = Replace(conct, "[[ %user% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    conct = Replace(conct, "[[ %password% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("ps").ToString(), "<ENCRYPTION_KEY>"))
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("acdb").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %db_name_ac% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("acdb").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %db_name_ac% ]]", "dreamac_" & cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    End If

                    cEnc.FileWrite(gPath & "dyn\src\p\src\my_connect_ac.php", conct, False)
                    cEnc.FileWrite(gPath & "dyn\src\s\src\my_connect_ac.php", conct, False)
                    ' These two writes give secure and secure\s a my_connect.php that points at
                    ' the account database rather than the main one.
                    cEnc.FileWrite(gPath & "dyn\secure\src\my_connect.php", conct, False)
                    cEnc.FileWrite(gPath & "dyn\secure\s\src\my_connect.php", conct, False)
                    cEnc.FileWrite(gPath & "dyn\data\my_connect_ac.php", conct, False)
                    cEnc.FileWrite(gPath & "dyn\secure\t\src\my_connect_ac.php", conct, False)

                    'dream.ini.php更新
                    conct = cEnc.FileRead(gPath & "dyn\connect\dream.ini.php", False)
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("svt").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %server% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("svt").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %server% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("sv").ToString(), "<ENCRYPTION_KEY>"))
                    End If
                    conct = Replace(conct, "[[ %user% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    conct = Replace(conct, "[[ %password% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("ps").ToString(), "<ENCRYPTION_KEY>"))
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("bdb").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %db_name_b% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("bdb").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %db_name_b% ]]", "dreamb_" & cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    End If
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("cdb").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %db_name_c% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("cdb").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %db_name_c% ]]", "dreamc_" & cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    End If
                    If cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("acdb").ToString(), "<ENCRYPTION_KEY>") <> "" Then
                        conct = Replace(conct, "[[ %db_name_ac% ]]", cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("acdb").ToString(), "<ENCRYPTION_KEY>"))
                    Else
                        conct = Replace(conct, "[[ %db_name_ac% ]]", "dreamac_" & cEnc.DecryptString(set_ds.Tables("sql").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>"))
                    End If

                    conct = Replace(conct, "[[ %fixed_account% ]]", acr_ds.Tables("FixedWord").Rows(0).Item("word").ToString())
                    conct = Replace(conct, "[[ %mail_subject% ]]", acr_ds.Tables("AutoAcMail").Rows(0).Item("subject").ToString())
                    'add start 20110406
                    If acr_ds.Tables("AutoAcMail").Rows(0).Item("subject_p").ToString().Trim() <> "" Then
                        conct = Replace(conct, "[[ %mail_subject_restore% ]]", acr_ds.Tables("AutoAcMail").Rows(0).Item("subject_p").ToString())
                    Else
                        conct = Replace(conct, "[[ %mail_subject_restore% ]]", acr_ds.Tables("AutoAcMail").Rows(0).Item("subject").ToString())
                    End If
                    'add end 20110406
                    conct = Replace(conct, "[[ %mail_text% ]]", acr_ds.Tables("AutoAcMail").Rows(0).Item("body").ToString())
                    'add start 20111202
                    If acr_ds.Tables("AutoAcMail").Rows(0).Item("body_p").ToString().Trim() <> "" Then
                        conct = Replace(conct, "[[ %mail_text_restore% ]]", acr_ds.Tables("AutoAcMail").Rows(0).Item("body_p").ToString())
                    Else
                        conct = Replace(conct, "[[ %mail_text_restore% ]]", acr_ds.Tables("AutoAcMail").Rows(0).Item("body").ToString())
                    End If
                    'add end 20111202
                    conct = Replace(conct, "[[ %mail_sign% ]]", acr_ds.Tables("AutoAcMail").Rows(0).Item("sign").ToString())
                    conct = Replace(conct, "[[ %from_adr% ]]", s_adr)
                    conct = Replace(conct, "[[ %from_name% ]]", mail_name)
                    '### 動的ページを静的化する処理のために、処理を追加 mod start 20120509 ###
                    conct = Replace(conct, "[[ %static_path% ]]", cEnc.DecryptString(set_ds.Tables("static").Rows(0).Item("path").ToString(), "<ENCRYPTION_KEY>"))
                    '### 動的ページを静的化する処理のために、処理を追加 mod end 20120509 ###

                    cEnc.FileWrite(gPath & "dyn\admin_page\lib\dream.ini.php", conct, False)

                    ' mail_set.ini holds the quoted AutoAcMail subject, body and sign.
                    ' admin_page\b is created first if missing, so the write has a folder to land
                    ' in.
                    conct = "subject=""" & acr_ds.Tables("AutoAcMail").Rows(0).Item("subject").ToString() & """" & vbNewLine & _
                                "body=""" & acr_ds.Tables("AutoAcMail").Rows(0).Item("body").ToString() & """" & vbNewLine & _
                                "sign=""" & acr_ds.Tables("AutoAcMail").Rows(0).Item("sign").ToString() & """" & vbNewLine

                    If Directory.Exists(gPath & "dyn\admin_page\b") = False Then
                        Directory.CreateDirectory(gPath & "dyn\admin_page\b")
                    End If

                    cEnc.FileWrite(gPath & "dyn\admin_page\b\mail_set.ini", conct, False)

                Catch ex As Exception
                    Throw ex

                Finally
                    set_ds.Clear()
                    set_ds.Dispose()
                    set_ds = Nothing

                End Try

            End If
            'add end 20120629

            acr_ds.Clear()
            acr_ds.Dispose()
            acr_ds = Nothing

            ' The database is closed before the possibly long transfer. The FTP branch reopens it
            ' afterwards for the image counts, and the outer Finally closes conn again if it is
            ' still set.
            clsDB.CloseDB(conn)

            Dim ftp_flg As Boolean = False

            ' srv.xml was required at the start, so this check guards the rare case where it
            ' disappears during the export.
            If File.Exists(gPath & "dyn\srv.xml") Then

                '#########################################
                'ここでサーバアップロードを行う
                '#########################################

                Dim ds As New DataSet
                Dim s, u, p As String
                Dim ts As Integer
                Try

                    ds.ReadXml(gPath & "dyn\srv.xml")

                    ' The FTP credentials are decrypted just before use, and the stored ts is
                    ' multiplied by 1000 before being passed on, so 30 becomes 30000.
                    s = cEnc.DecryptString(ds.Tables("ftp").Rows(0).Item("sv").ToString(), "<ENCRYPTION_KEY>")
                    u = cEnc.DecryptString(ds.Tables("ftp").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>")
                    p = cEnc.DecryptString(ds.Tables("ftp").Rows(0).Item("ps").ToString(), "<ENCRYPTION_KEY>")
                    ts = CInt(ds.Tables("ftp").Rows(0).Item("ts").ToString())

                    '### ローカル出力を追加 mod start 20120916 ###
                    If rdbLocal.Checked Then
                        ftp_flg = LocalExport()
                    Else
                        ftp_flg = LoadFtp(s, u, p, ns_mode, ts * 1000)
                    End If
                    '### ローカル出力を追加 mod end 20120916 ###


                Catch ex As Exception
                    ' Transfer errors are logged and turned into ftp_flg = False instead of being
                    ' rethrown, so the user sees the failed-or-cancelled message rather than the
                    ' generic error dialog.
                    cLog.WriteLog("【エラー】【btnUpload_Click】" & ex.Message)
                    ftp_flg = False

                Finally
                    ds.Clear()
                    ds.Dispose()
                    ds = Nothing

                End Try

            End If

            '### ローカル出力を追加 mod start 20120916 ###
            If rdbLocal.Checked Then
                If ftp_flg Then
                    If MsgBox("ローカルへの出力が完了しました。" & vbNewLine & "出力フォルダを開きますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "ローカル出力") = MsgBoxResult.Yes Then
                        System.Diagnostics.Process.Start(gPath & gExpDir)
                    End If
                    ' This message box blocks until the user has finished the external upload, so
                    ' frmWebUpd is not offered before the files are on the server.
                    MsgBox("外部ツール(NextFTPなど)を利用してローカル出力したものをアップロードしてください。" & vbNewLine & "外部ツール(NextFTPなど)によるアップロード完了までこのまま待機してください。" & vbNewLine & _
                           "アップロード完了後、「OK」をクリックしてください。", MsgBoxStyle.Information, "アップロード待機")

                    '### ローカル出力しファイルアップロード後、web-db更新実行 add start 20120926 ###
                    If MsgBox("外部ツールによるアップロードは完了しましたか？" & vbNewLine & "完了している場合は、続けてWebデータベースの更新を行います。" & vbNewLine & "Webデータベースの更新を開始してもよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "更新開始確認") = MsgBoxResult.Yes Then
                        Using f As New frmWebUpd()
                            f.ShowDialog()
                            If f.DialogResult = Windows.Forms.DialogResult.OK Then

                                ' rollback gets the new stamp only when a lastupload already
                                ' existed. The first success creates lastupload alone, so the next
                                ' run still uses the fixed cutoff; that run's success writes
                                ' rollback, and from the third run on the real last-upload time
                                ' applies.
                                If File.Exists(gPath & "dyn\date\lastupload") Then
                                    cEnc.FileWrite(gPath & "dyn\date\rollback", dt_nw.ToString("yyyy/MM/dd HH:mm:ss"), False)
                                End If
                                cEnc.FileWrite(gPath & "dyn\date\lastupload", dt_nw.ToString("yyyy/MM/dd HH:mm:ss"), False)

                                MsgBox("Webデータベースの更新が完了しました。", MsgBoxStyle.Information, "Webデータベース更新")
                            Else
                                MsgBox("Webデータベース更新が完了していません。" & vbNewLine & "アップロードしたデータはホームページに反映されません。", MsgBoxStyle.Information, "Webデータベース更新")
                            End If
                        End Using
                    Else
                        MsgBox("Webデータベースの更新を行いませんでした。" & vbNewLine & "アップロードしたデータはホームページに反映されません。", MsgBoxStyle.Information, "更新停止")
                    End If
                    '### ローカル出力しファイルアップロード後、web-db更新実行 add end 20120926 ###

                Else
                    MsgBox("ローカルへの出力が失敗しました。", MsgBoxStyle.Exclamation, "ローカル出力")
                End If
                Exit Sub
            End If
            '### ローカル出力を追加 mod end 20120916 ###


            If ftp_flg Then
                'web-dbアップロード
                '### 物件データ出力処理の作成 mod start 20130301 ###
                '### Web-DB更新を自動で開始しないよう処理を修正、Web-DB更新画面を呼び出すよう修正 mod start 20120601 ###

                Using f As New frmWebUpd()
                    ' frmWebUpd must return OK before the images are uploaded; any other result
                    ' leaves lastupload and rollback untouched.
                    f.ShowDialog()

                    If f.DialogResult = Windows.Forms.DialogResult.OK Then
                        '### Web-DB更新を自動で開始しないよう処理を修正、Web-DB更新画面を呼び出すよう修正 mod end 20120601 ###

                        '### アップロード時の画像リサイズ削減 add start 20120713 ###
                        conn = clsDB.OpenDB(False)
                        ' maxcnt is the largest 表示順 among 種類 2 images with 画像公開 0, plus 7, when
                        ' that maximum exceeds 20; otherwise it stays 27. For example, a maximum
                        ' of 25 gives 32, while 20, 10 or no rows keep 27. maxcnt_t below does the
                        ' same for 画像公開 1.
                        Dim maxcnt As Integer = 27 'デフォルト27枚
                        Dim tgt_dt As DataTable = clsDB.GetDataFromSql(conn, "SELECT MAX(表示順) AS MaxImgCnt FROM 画像マスタ WHERE 種類 = 2 AND 画像公開 = 0")
                        If tgt_dt IsNot Nothing Then
                            'mod end 20130313
                            If tgt_dt.Rows(0).Item(0).ToString() <> "" Then
                                If CInt(tgt_dt.Rows(0).Item(0).ToString()) > 20 Then
                                    maxcnt = CInt(tgt_dt.Rows(0).Item(0).ToString()) + 7
                                End If
                            End If
                            tgt_dt.Clear()
                            tgt_dt.Dispose()
                            tgt_dt = Nothing
                        End If
                        Dim maxcnt_t As Integer = 27
                        tgt_dt = clsDB.GetDataFromSql(conn, "SELECT MAX(表示順) AS MaxImgCnt FROM 画像マスタ WHERE 種類 = 2 AND 画像公開 = 1")
                        If tgt_dt IsNot Nothing Then
                            'mod end 20130313
                            If tgt_dt.Rows(0).Item(0).ToString() <> "" Then
                                If CInt(tgt_dt.Rows(0).Item(0).ToString()) > 20 Then
                                    maxcnt_t = CInt(tgt_dt.Rows(0).Item(0).ToString()) + 7
                                End If
                            End If
                            tgt_dt.Clear()
                            tgt_dt.Dispose()
                            tgt_dt = Nothing
                        End If
                        clsDB.CloseDB(conn)
                        '### アップロード時の画像リサイズ削減 add end 20120713 ###

                        'add start 20111227
                        Dim set_ds As New DataSet
                        ' ftp_flg is reset so that the final message depends only on the image
                        ' uploads, not on the earlier data transfer.
                        ftp_flg = False

                        Try

                            set_ds.ReadXml(gPath & "dyn\srv.xml")

                            Dim su, un, up As String
                            Dim its As Integer

                            su = cEnc.DecryptString(set_ds.Tables("ftp").Rows(0).Item("sv").ToString(), "<ENCRYPTION_KEY>")
                            un = cEnc.DecryptString(set_ds.Tables("ftp").Rows(0).Item("nm").ToString(), "<ENCRYPTION_KEY>")
                            up = cEnc.DecryptString(set_ds.Tables("ftp").Rows(0).Item("ps").ToString(), "<ENCRYPTION_KEY>")
                            its = CInt(set_ds.Tables("ftp").Rows(0).Item("ts").ToString())

                            '### 画像リサイズ速度アップ add start 20120713 ###
                            '応急処置 add 20130308
                            ftp_flg = LoadFtpImg(su, un, up, maxcnt, cEnc.DecryptString(set_ds.Tables("static").Rows(0).Item("path").ToString(), "<ENCRYPTION_KEY>"), ns_mode, its * 1000, False)
                            If ftp_flg Then
                                ftp_flg = LoadFtpImg(su, un, up, maxcnt_t, cEnc.DecryptString(set_ds.Tables("static").Rows(0).Item("path").ToString(), "<ENCRYPTION_KEY>"), ns_mode, its * 1000, True)
                            End If
                            '### 画像リサイズ速度アップ add end 20120713 ###

                        Catch ex As Exception
                            ' Errors in the image step are not logged; they only turn into the
                            ' image-failure message below.
                            ftp_flg = False

                        Finally
                            set_ds.Clear()
                            set_ds.Dispose()
                            set_ds = Nothing

                        End Try

                        ' The stamp logic matches the local path: rollback only when lastupload
                        ' existed, then lastupload set to dt_nw. The fullupload marker is deleted
                        ' once an upload completes.
                        If ftp_flg Then

                            '### アップロード時刻を記録するファイルを出力 mod start 20120629 ###
                            If File.Exists(gPath & "dyn\date\lastupload") Then
                                cEnc.FileWrite(gPath & "dyn\date\rollback", dt_nw.ToString("yyyy/MM/dd HH:mm:ss"), False)
                            End If
                            cEnc.FileWrite(gPath & "dyn\date\lastupload", dt_nw.ToString("yyyy/MM/dd HH:mm:ss"), False)
                            '### アップロード時刻を記録するファイルを出力 mod end 20120629 ###

                            '初回アップロード完了した場合、fullupload(フルアップロードを切り替えるファイル)が存在する場合削除する
                            'add start 20120227
                            If File.Exists(gPath & "dyn\fullupload") Then
                                File.Delete(gPath & "dyn\fullupload")
                            End If
                            'add end 20120227

                            MsgBox("アップロードが完了しました。", Microsoft.VisualBasic.MsgBoxStyle.Information, "アップロード")
                        Else
                            MsgBox("画像ファイルのアップロードがキャンセルされたか、または失敗しました。", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "アップロード")
                        End If
                        'add end 20111227

                    Else
                        ' Without an OK from frmWebUpd, no images are sent and the timestamps stay
                        ' as they were, so the next run repeats the same cutoff.
                        MsgBox("Web上のデータベース更新が完了していません。" & vbNewLine & "アップロードしたデータはホームページに反映されません。", MsgBoxStyle.Information, "アップロード")
                    End If
                    '### Web-DB更新を自動で開始しないよう処理を修正、Web-DB更新画面を呼び出すよう修正 mod start 20120601 ###
                End Using
                '### Web-DB更新を自動で開始しないよう処理を修正、Web-DB更新画面を呼び出すよう修正 mod end 20120601 ###
                '### 物件データ出力処理の作成 mod end 20130301 ###
            Else
                ' Reached when LoadFtp returned False or threw, or when srv.xml was missing at
                ' transfer time.
                MsgBox("更新データのアップロードがキャンセルされたか、または失敗しました。", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "アップロード")

            End If

        Catch ex As Exception

            ' Every rethrown exception from the steps above ends here. It is logged with the
            ' handler name, and the user is pointed to the design, settings and server screens.
            cLog.WriteLog("【エラー】【btnUpload_Click】" & ex.Message)

            MsgBox("データ出力処理中にエラーが発生しました。" & vbNewLine & "設定情報が不足している可能性があります。「デザイン」「各種設定」「サーバ設定」での設定を確認し、それぞれ保存し直してください。", MsgBoxStyle.Critical, "データ出力エラー")

        Finally
            ' Runs on every exit, including the early Exit Sub calls, closing any connection still
            ' held and restoring the cursor.
            If conn IsNot Nothing Then
                clsDB.CloseDB(conn)
            End If
            Me.Cursor = Cursors.Default

        End Try

    End Sub

End Class
