<?php
// アカウントデータベース接続設定（アップロード時に書き換え）
$db_server = "[[ %server% ]]";
$db_user = "[[ %user% ]]";
$db_password = "[[ %password% ]]";
$db_name_ac = "[[ %db_name_ac% ]]";
?>
