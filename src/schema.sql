-- ClientManager データファイルの構造と初期データ（Main がデータファイルの無い時に実行する）
CREATE TABLE tblUSER (
  ユーザID TEXT,
  ログインID TEXT PRIMARY KEY,
  PWハッシュ TEXT,
  ソルト TEXT,
  権限 INTEGER DEFAULT 0
);

CREATE TABLE tblINF (
  No INTEGER,
  項目 TEXT,
  順番 INTEGER,
  内容 TEXT,
  金額 NUMERIC DEFAULT 0,
  備考 TEXT
);

CREATE TABLE tblUKETUKE (
  受付ID TEXT PRIMARY KEY,
  受付日時 TEXT,
  受付人数 INTEGER,
  担当 TEXT,
  フリガナ TEXT,
  遺族名 TEXT,
  性別 TEXT,
  郵便番号 TEXT,
  住所 TEXT,
  自宅電話 TEXT,
  携帯 TEXT,
  種類 TEXT,
  名前 TEXT,
  雌雄 TEXT,
  体重 NUMERIC,
  命日時 TEXT,
  命日時刻 TEXT,
  命日月 INTEGER,
  享年 INTEGER,
  死因 TEXT,
  死因コメント TEXT,
  備考 TEXT,
  来館動機 TEXT,
  来館備考 TEXT,
  紹介料 INTEGER,
  葬儀組合 TEXT,
  葬儀組合２ TEXT,
  葬儀組合３ TEXT,
  葬儀組合４ TEXT,
  火葬日時 TEXT,
  火葬報告 BOOLEAN,
  位牌 TEXT,
  写真 TEXT,
  利用日数 INTEGER,
  お通夜 TEXT,
  お通夜日時 TEXT,
  お通夜金額 INTEGER,
  お通夜確認 BOOLEAN,
  ご遺体 TEXT,
  ご遺体日時 TEXT,
  ご遺体金額 INTEGER,
  ご遺体確認 BOOLEAN,
  ご葬儀 TEXT,
  ご葬儀日時 TEXT,
  ご葬儀金額 INTEGER,
  ご葬儀確認 BOOLEAN,
  ご火葬 TEXT,
  ご火葬日時 TEXT,
  ご火葬金額 INTEGER,
  ご火葬確認 BOOLEAN,
  お棺 TEXT,
  お棺金額 INTEGER,
  お棺確認 BOOLEAN,
  お骨上 TEXT,
  お骨上２ INTEGER,
  お骨上３ INTEGER,
  お骨上日時 TEXT,
  お骨上金額 INTEGER,
  お骨上確認 BOOLEAN,
  ご返骨 TEXT,
  ご返骨日時 TEXT,
  ご返骨金額 INTEGER,
  ご返骨確認 BOOLEAN,
  納骨棚 TEXT,
  納骨OP TEXT,
  納骨期間開始 TEXT,
  納骨期間年数 INTEGER,
  納骨金額 INTEGER,
  納骨確認 BOOLEAN,
  棚Z TEXT,
  棚Y TEXT,
  棚X TEXT,
  永代供養 TEXT,
  永代供養OP TEXT,
  永代供養金額 INTEGER,
  永代供養確認 BOOLEAN,
  納骨日 TEXT,
  写真枚数 INTEGER,
  写真返却 TEXT,
  アレンジ写真 TEXT,
  セレモニー写真数 INTEGER,
  セレモニー郵送 TEXT,
  メッセージ TEXT,
  本四十九日 TEXT,
  合同法要日時 TEXT,
  法要案内 TEXT,
  理由 TEXT,
  支払い方法 TEXT,
  入金担当 TEXT,
  入金日時 TEXT,
  入金合計 INTEGER,
  小計 INTEGER,
  消費税 INTEGER,
  合計 INTEGER,
  残額 INTEGER,
  メモ TEXT,
  検索用 TEXT,
  四十九日出席 BOOLEAN DEFAULT 0,
  百箇日出席 BOOLEAN DEFAULT 0,
  一周忌出席 BOOLEAN DEFAULT 0,
  三回忌出席 BOOLEAN DEFAULT 0
);

CREATE TABLE tblNYUKIN (
  受付ID TEXT,
  入金日時 TEXT,
  入金額 INTEGER,
  支払い方法 TEXT,
  入金担当 TEXT
);

CREATE TABLE tblOPTION (
  受付ID TEXT,
  番号 INTEGER,
  商品 TEXT,
  数量 INTEGER,
  金額 INTEGER
);

CREATE TABLE tblPICT (
  受付ID TEXT,
  番号 INTEGER,
  ファイル名 TEXT,
  メッセージ TEXT,
  PRIMARY KEY (受付ID, 番号)
);

-- 初期ユーザ admin（最初のパスワード admin、ログイン後に変更すること）
INSERT INTO tblUSER (ユーザID, ログインID, PWハッシュ, ソルト, 権限)
VALUES ('00000000000000', 'admin', 'aUJ64+Co1W7VOyn7VwF4S3936zk=', 'c2FsdA==', 1);

-- マスタ（No 項目 順番 内容 金額 備考）
INSERT INTO tblINF VALUES (1, '種類', 1, '犬', 0, '');
INSERT INTO tblINF VALUES (1, '種類', 2, '猫', 0, '');
INSERT INTO tblINF VALUES (1, '種類', 3, 'うさぎ', 0, '');
INSERT INTO tblINF VALUES (1, '種類', 4, '鳥', 0, '');
INSERT INTO tblINF VALUES (1, '種類', 5, 'ハムスター', 0, '');
INSERT INTO tblINF VALUES (1, '種類', 6, 'その他', 0, '');
INSERT INTO tblINF VALUES (2, '死因', 1, '老衰', 0, '');
INSERT INTO tblINF VALUES (2, '死因', 2, '事故', 0, '');
INSERT INTO tblINF VALUES (2, '死因', 3, '病気', 0, '');
INSERT INTO tblINF VALUES (2, '死因', 4, 'その他', 0, '');
INSERT INTO tblINF VALUES (3, '葬儀組合', 1, '極小', 0, '');
INSERT INTO tblINF VALUES (3, '葬儀組合', 2, '小型', 0, '');
INSERT INTO tblINF VALUES (3, '葬儀組合', 3, '中型', 0, '');
INSERT INTO tblINF VALUES (3, '葬儀組合', 4, '大型', 0, '');
INSERT INTO tblINF VALUES (3, '葬儀組合', 5, '特大', 0, '');
INSERT INTO tblINF VALUES (4, 'パターン', 1, 'Ａ', 0, '');
INSERT INTO tblINF VALUES (4, 'パターン', 2, 'Ｂ', 0, '');
INSERT INTO tblINF VALUES (4, 'パターン', 3, 'Ｃ', 0, '');
INSERT INTO tblINF VALUES (4, 'パターン', 4, 'Ｄ', 0, '');
INSERT INTO tblINF VALUES (4, 'パターン', 5, 'Ｅ', 0, '');
INSERT INTO tblINF VALUES (4, 'パターン', 6, 'Ｆ', 0, '');
INSERT INTO tblINF VALUES (4, 'パターン', 7, 'その他', 0, '');
INSERT INTO tblINF VALUES (5, '選択', 1, '有り', 0, '');
INSERT INTO tblINF VALUES (5, '選択', 2, '無し', 0, '');
INSERT INTO tblINF VALUES (6, 'ご遺体', 1, '持ち込み', 0, '');
INSERT INTO tblINF VALUES (6, 'ご遺体', 2, 'お迎え', 5000, '');
INSERT INTO tblINF VALUES (6, 'ご遺体', 3, '移動火葬車', 10000, '');
INSERT INTO tblINF VALUES (7, 'ご葬儀', 1, '自宅', 0, '');
INSERT INTO tblINF VALUES (7, 'ご葬儀', 2, '移動火葬車', 0, '');
INSERT INTO tblINF VALUES (8, 'ご火葬', 1, '合同火葬', 0, '');
INSERT INTO tblINF VALUES (8, 'ご火葬', 2, '一任個別', 0, '');
INSERT INTO tblINF VALUES (8, 'ご火葬', 3, '立会個別', 0, '');
INSERT INTO tblINF VALUES (9, '棺', 1, '２０', 0, '');
INSERT INTO tblINF VALUES (9, '棺', 2, '３０', 0, '');
INSERT INTO tblINF VALUES (9, '棺', 3, '４０', 0, '');
INSERT INTO tblINF VALUES (9, '棺', 4, '５０', 0, '');
INSERT INTO tblINF VALUES (9, '棺', 5, '６０', 0, '');
INSERT INTO tblINF VALUES (9, '棺', 6, '７０', 0, '');
INSERT INTO tblINF VALUES (9, '棺', 7, '９０', 0, '');
INSERT INTO tblINF VALUES (9, '棺', 8, '１２０', 0, '');
INSERT INTO tblINF VALUES (10, 'お骨上', 1, '全骨', 0, '');
INSERT INTO tblINF VALUES (10, 'お骨上', 2, '分骨', 0, '');
INSERT INTO tblINF VALUES (11, 'ご返骨', 1, '持ち帰り', 0, '');
INSERT INTO tblINF VALUES (11, 'ご返骨', 2, 'お届け', 0, '');
INSERT INTO tblINF VALUES (11, 'ご返骨', 3, 'お預かり', 0, '');
INSERT INTO tblINF VALUES (11, 'ご返骨', 4, '納骨', 0, '');
INSERT INTO tblINF VALUES (12, '納骨', 1, '納骨棚', 0, '');
INSERT INTO tblINF VALUES (12, '納骨', 2, '永代供養', 0, '');
INSERT INTO tblINF VALUES (13, '担当', 1, 'admin', 0, '');
INSERT INTO tblINF VALUES (13, '担当', 2, '山田', 0, '');
INSERT INTO tblINF VALUES (13, '担当', 3, '佐藤', 0, '');
INSERT INTO tblINF VALUES (14, '支払', 1, '現金', 0, '');
INSERT INTO tblINF VALUES (14, '支払', 2, 'カード', 0, '');
INSERT INTO tblINF VALUES (14, '支払', 3, '銀行振込', 0, '');
INSERT INTO tblINF VALUES (15, '商品', 1, '骨壺カバー', 3000, '');
INSERT INTO tblINF VALUES (15, '商品', 2, '花束', 5000, '');
INSERT INTO tblINF VALUES (15, '商品', 3, 'メモリアルフォト', 2000, '');
INSERT INTO tblINF VALUES (16, '来館動機', 1, '以前に利用した', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 2, 'タウンページ', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 3, 'タウン－ページ見てHP', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 4, 'インターネット', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 5, '動物病院紹介', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 6, '知人紹介', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 7, '看板', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 8, '各種情報誌', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 9, 'アニコム動物健保パンフレット', 0, '');
INSERT INTO tblINF VALUES (16, '来館動機', 10, 'その他', 0, '');
INSERT INTO tblINF VALUES (17, '棚グループ', 1, 'Ａ棚', 0, '');
INSERT INTO tblINF VALUES (17, '棚グループ', 2, 'Ｂ棚', 0, '');
INSERT INTO tblINF VALUES (18, '棚縦番', 1, '1', 0, '');
INSERT INTO tblINF VALUES (18, '棚縦番', 2, '2', 0, '');
INSERT INTO tblINF VALUES (18, '棚縦番', 3, '3', 0, '');
INSERT INTO tblINF VALUES (19, '棚横番', 1, '1', 0, '');
INSERT INTO tblINF VALUES (19, '棚横番', 2, '2', 0, '');
INSERT INTO tblINF VALUES (19, '棚横番', 3, '3', 0, '');
INSERT INTO tblINF VALUES (19, '棚横番', 4, '4', 0, '');
INSERT INTO tblINF VALUES (19, '棚横番', 5, '5', 0, '');
INSERT INTO tblINF VALUES (20, '絞込', 1, '四十九日', 0, '');
INSERT INTO tblINF VALUES (20, '絞込', 2, '百箇日', 0, '');
INSERT INTO tblINF VALUES (20, '絞込', 3, '一周忌', 0, '');
INSERT INTO tblINF VALUES (20, '絞込', 4, '三回忌', 0, '');
INSERT INTO tblINF VALUES (20, '絞込', 5, '七回忌', 0, '');
INSERT INTO tblINF VALUES (20, '絞込', 6, '十三回忌', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 1, '種類', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 2, '名前', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 3, '遺族名', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 4, 'フリガナ', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 5, '住所', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 6, '郵便番号', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 7, '命日月', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 8, '来館動機', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 9, '死因', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 10, '納骨棚', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 11, '棚Z', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 12, '法要案内', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 13, '四十九日出席', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 14, '百箇日出席', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 15, '一周忌出席', 0, '');
INSERT INTO tblINF VALUES (21, 'フィールド', 16, '三回忌出席', 0, '');
INSERT INTO tblINF VALUES (22, '期限', 1, '15', 0, '');
INSERT INTO tblINF VALUES (22, '期限', 2, '30', 0, '');
INSERT INTO tblINF VALUES (22, '期限', 3, '45', 0, '');
INSERT INTO tblINF VALUES (22, '期限', 4, '60', 0, '');
INSERT INTO tblINF VALUES (22, '期限', 5, '90', 0, '');
INSERT INTO tblINF VALUES (23, '区分', 1, '全て', 0, '');
INSERT INTO tblINF VALUES (23, '区分', 2, 'A', 0, '');
INSERT INTO tblINF VALUES (24, '葉書', 1, '四十九日', 0, '');
INSERT INTO tblINF VALUES (24, '葉書', 2, '百箇日', 0, '');
INSERT INTO tblINF VALUES (24, '葉書', 3, '一周忌', 0, '');
INSERT INTO tblINF VALUES (24, '葉書', 4, '三回忌', 0, '');
