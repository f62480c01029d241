-- 写真日記帳データベース: PhotoTbl（写真の登録情報）と NippoTbl（日記）。
-- 各列はテキストで、フォームは列を番号順に読みます。
CREATE TABLE PhotoTbl (
    PhotoID      TEXT PRIMARY KEY,  -- 0 写真識別子
    SKTime       TEXT,              -- 1 撮影時刻
    TaishoHiduke TEXT,              -- 2 撮影日
    PhotoComment TEXT,              -- 3 写真コメント
    Shubetu      TEXT,              -- 4 検索フラグ（"1" または ""）
    SaishuHyouji TEXT,              -- 5 最後に表示した写真は "1"
    Kakuno       TEXT,              -- 6 写真ファイルのフルパス
    CameraMaker  TEXT,              -- 7 カメラメーカ名
    CameraKishu  TEXT               -- 8 カメラ機種名
);

CREATE TABLE NippoTbl (
    NippoID      TEXT PRIMARY KEY,  -- 0 日記識別子
    KinyuNichiji TEXT,              -- 1 記入日時
    TrgtDay      TEXT,              -- 2 日記の日付（PhotoTbl.TaishoHiduke と比較）
    NippoNaiyo   TEXT               -- 3 日記の本文
);
