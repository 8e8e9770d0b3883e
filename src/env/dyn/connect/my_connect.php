<?php
// 物件データベース接続設定（アップロード時に書き換え）
$db_server = "[[ %server% ]]";
$db_user = "[[ %user% ]]";
$db_password = "[[ %password% ]]";
$db_name_b = "[[ %db_name_b% ]]";
$db_name_c = "[[ %db_name_c% ]]";
?>
