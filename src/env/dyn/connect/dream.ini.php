;<?php exit; ?>
; 管理画面の設定（アップロード時に書き換え）
[db]
server = "[[ %server% ]]"
user = "[[ %user% ]]"
password = "[[ %password% ]]"
db_name_b = "[[ %db_name_b% ]]"
db_name_c = "[[ %db_name_c% ]]"
db_name_ac = "[[ %db_name_ac% ]]"
[account]
fixed_account = "[[ %fixed_account% ]]"
[mail]
subject = "[[ %mail_subject% ]]"
subject_restore = "[[ %mail_subject_restore% ]]"
text = "[[ %mail_text% ]]"
text_restore = "[[ %mail_text_restore% ]]"
sign = "[[ %mail_sign% ]]"
from_adr = "[[ %from_adr% ]]"
from_name = "[[ %from_name% ]]"
[static]
static_path = "[[ %static_path% ]]"
