#!/usr/bin/env python3
"""アップロードの試験用ホスト: FTP サーバ（pyftpdlib）とサイトの Web データベース更新ページ（HTTP）。

使い方: upload_hosts.py FTPルート ユーザー パスワード
127.0.0.1 の空きポートで両方を起動し、"FTPポート HTTPポート" を1行書いて、終了させられるまで動きます。
HTTP は /b/webdb_update.php にだけ "OK" を返し、受けたパスを FTPルートの横の http.log に追記します。
FTP のログは同じ場所の ftp.log に書きます。
"""
import http.server
import logging
import os
import sys
import threading

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

root, user, password = sys.argv[1:4]
os.makedirs(root, exist_ok=True)
here = os.path.dirname(os.path.abspath(root))
log = os.path.join(here, "http.log")
logging.basicConfig(filename=os.path.join(here, "ftp.log"), level=logging.INFO)


class Page(http.server.BaseHTTPRequestHandler):
    def do_GET(self):
        with open(log, "a") as f:
            f.write(self.path + "\n")
        ok = self.path == "/b/webdb_update.php"
        body = ("OK\n取り込みが完了しました。" if ok else "not found").encode("utf-8")
        self.send_response(200 if ok else 404)
        self.send_header("Content-Type", "text/plain; charset=utf-8")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, *args):
        pass


auth = DummyAuthorizer()
auth.add_user(user, password, root, perm="elradfmwMT")
FTPHandler.authorizer = auth
ftp = FTPServer(("127.0.0.1", 0), FTPHandler)
web = http.server.ThreadingHTTPServer(("127.0.0.1", 0), Page)
threading.Thread(target=web.serve_forever, daemon=True).start()
print(ftp.address[1], web.server_address[1], flush=True)
ftp.serve_forever()
