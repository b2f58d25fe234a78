-- Kaikei.mdb as an SQLite database: the tables the program reads or writes and does not create
-- itself (Module1.fncColumnsAdd creates 印刷設定, 銀行マスタ, 振込データ, 手数料マスタ and adds the
-- bank columns, 摘要2 and 摘要Ｓ2). The same file serves as the local database (wk… tables).
-- Column order follows the program's positional inserts. Types are Jet's names, which the
-- OleDb stand-in reads back as .NET types: Text→String, INTEGER/Long→Int64, CURRENCY→Decimal,
-- Date→DateTime (stored as 'yyyy-MM-dd HH:mm:ss'). Numbers default to 0 as in Access.

CREATE TABLE 会計管理 (
  年度 INTEGER DEFAULT 0, 年月日 Date, 会計名コード Text(6), 支出調書 INTEGER DEFAULT 0,
  摘要 Text(44), 支払先 Text(50),
  予算額 CURRENCY DEFAULT 0, 収入額 CURRENCY DEFAULT 0, 支出額 CURRENCY DEFAULT 0,
  予算残額 CURRENCY DEFAULT 0, 通帳残額 CURRENCY DEFAULT 0, 当初予算 CURRENCY DEFAULT 0,
  増減予算 CURRENCY DEFAULT 0, 同一通帳管理 Text(10), 前年度予算額 CURRENCY DEFAULT 0,
  比較増減 CURRENCY DEFAULT 0, SEQ INTEGER PRIMARY KEY NOT NULL, 予算取込フラグ INTEGER DEFAULT 0,
  収支 Text(5), 項 Text(10), 目 Text(10), 節 Text(10), 年 Text(2), 月 Text(2), 日 Text(2),
  元号 Text(4), 伝番 INTEGER DEFAULT 0, 西暦年度 INTEGER DEFAULT 0);

CREATE TABLE 会計科目マスタ (
  開始月 INTEGER DEFAULT 0, 会計名コード Text(6) NOT NULL, 会計名 Text(50), 項 Text(10), 目 Text(10),
  節 Text(10), 収支 Text(4), 同一通帳管理 Text(10), 備考 Text(50), 項１ Text(1), 年度 INTEGER NOT NULL,
  PRIMARY KEY (会計名コード, 年度));

CREATE TABLE 同一通帳管理 (
  項１ Text(1) NOT NULL, 項 Text(10), 同一通帳管理 Text(10), 年度 INTEGER NOT NULL,
  PRIMARY KEY (年度, 項１));

CREATE TABLE 処理履歴 (
  SEQ INTEGER NOT NULL, 処理名 Text(50), 内容 Text(255), 処理日 Date, 処理時刻 Text(8),
  年度 INTEGER NOT NULL, ユーザー Text(8), PRIMARY KEY (年度, SEQ));

CREATE TABLE 管理 (SEQ INTEGER PRIMARY KEY NOT NULL, PRNDLG INTEGER DEFAULT 0, 予備１ INTEGER DEFAULT 0, 予備２ INTEGER DEFAULT 0);

CREATE TABLE ユーザー (user Text(8) PRIMARY KEY NOT NULL, pass Text(8), 権限 Text(10));

CREATE TABLE 元号マスタ (NO INTEGER PRIMARY KEY NOT NULL, 元号 Text(4), 開始西暦年 INTEGER);
INSERT INTO 元号マスタ VALUES (1, '明治', 1867);
INSERT INTO 元号マスタ VALUES (2, '大正', 1911);
INSERT INTO 元号マスタ VALUES (3, '昭和', 1925);
INSERT INTO 元号マスタ VALUES (4, '平成', 1988);
INSERT INTO 元号マスタ VALUES (5, '令和', 2018);

CREATE TABLE 基本情報 (
  SEQ INTEGER PRIMARY KEY NOT NULL, prndlg INTEGER DEFAULT 0, 学校名 Text(50), 学校略称 Text(20),
  学校長氏名 Text(20), 事務長氏名 Text(20), 郵便番号 Text(8), 住所 Text(100), 電話番号 Text(15),
  FAX番号 Text(15), [事務室E-Mail] Text(50), ﾊﾞｯｸｱｯﾌﾟ先 Text(255));

CREATE TABLE 支払先マスタ (支払先コード INTEGER PRIMARY KEY NOT NULL, 支払先 Text(30));

CREATE TABLE 摘要マスタ (摘要コード INTEGER PRIMARY KEY NOT NULL, 摘要 Text(44));
CREATE TABLE 摘要マスタ予算 (摘要コード INTEGER PRIMARY KEY NOT NULL, 摘要 Text(44));

CREATE TABLE 書式決裁者マスタ (
  区分 INTEGER DEFAULT 0, 決裁者１ Text(20), 決裁者２ Text(20), 決裁者３ Text(20), 決裁者４ Text(20),
  決裁者５ Text(20), 決裁者６ Text(20), 決裁者７ Text(20));
-- One row per 区分 as 決裁者登録 saves them with every box empty: the 調書 and 日計表 prints read them.
INSERT INTO 書式決裁者マスタ VALUES (1, '', '', '', '', '', '', '');
INSERT INTO 書式決裁者マスタ VALUES (2, '', '', '', '', '', '', '');
INSERT INTO 書式決裁者マスタ VALUES (3, '', '', '', '', '', '', '');
INSERT INTO 書式決裁者マスタ VALUES (4, '', '', '', '', '', '', '');
INSERT INTO 書式決裁者マスタ VALUES (5, '', '', '', '', '', '', '');
INSERT INTO 書式決裁者マスタ VALUES (6, '', '', '', '', '', '', '');
INSERT INTO 書式決裁者マスタ VALUES (7, '', '', '', '', '', '', '');

CREATE TABLE 出力調書マスタ (
  項１ Text(1) PRIMARY KEY NOT NULL, 項 Text(10), 支出調書 INTEGER DEFAULT 0, 戻入調書 INTEGER DEFAULT 0,
  収入調書 INTEGER DEFAULT 0, 戻出調書 INTEGER DEFAULT 0);

CREATE TABLE 領収証宛名マスタ (項１ Text(1) PRIMARY KEY NOT NULL, 領収証宛名 Text(50));

CREATE TABLE CSV_Import_WKTable (
  SEQ INTEGER DEFAULT 0,
  F01 Text(255), F02 Text(255), F03 Text(255), F04 Text(255), F05 Text(255), F06 Text(255), F07 Text(255),
  F08 Text(255), F09 Text(255), F10 Text(255), F11 Text(255), F12 Text(255), F13 Text(255), F14 Text(255),
  F15 Text(255), F16 Text(255), F17 Text(255), F18 Text(255), F19 Text(255), F20 Text(255), F21 Text(255),
  F22 Text(255), F23 Text(255), F24 Text(255), F25 Text(255), F26 Text(255), F27 Text(255), F28 Text(255),
  F29 Text(255), F30 Text(255), F31 Text(255), F32 Text(255), F33 Text(255), F34 Text(255), F35 Text(255),
  F36 Text(255), F37 Text(255), F38 Text(255), F39 Text(255), F40 Text(255));

CREATE TABLE wk決算書備考 (
  会計名コード Text(6), 会計名 Text(50), 目 Text(10), 備考 Text(100), 収支 INTEGER DEFAULT 0, 項 Text(10),
  西暦年 INTEGER DEFAULT 0);

-- Work tables of the local database (mdl_connLocal).
CREATE TABLE wk調書 (
  年度 INTEGER DEFAULT 0, 年月日 Date, 会計名コード Text(6), 項 Text(10), 目 Text(10), 節 Text(10),
  摘要 Text(50), 収入額 CURRENCY DEFAULT 0, 支出額 CURRENCY DEFAULT 0, 残額 CURRENCY DEFAULT 0,
  SEQ INTEGER DEFAULT 0, PAGE INTEGER DEFAULT 0, GYO INTEGER DEFAULT 0, LINE INTEGER DEFAULT 0,
  収入額S Text(14), 支出額S Text(14), 残額S Text(14), 摘要Ｓ Text(44), 年 Text(2), 月 Text(2), 日 Text(2),
  伝番 INTEGER DEFAULT 0, 元号 Text(4));

CREATE TABLE wk金銭出納簿 (
  年度 INTEGER DEFAULT 0, 年月日 Date, 会計名コード Text(6), 項 Text(10), 目 Text(10), 節 Text(10),
  摘要 Text(44), 収入額 CURRENCY DEFAULT 0, 支出額 CURRENCY DEFAULT 0, 通帳残額 CURRENCY DEFAULT 0,
  SEQ INTEGER DEFAULT 0, PAGE INTEGER DEFAULT 0, GYO INTEGER DEFAULT 0, LINE INTEGER DEFAULT 0,
  収入額S Text(10), 支出額S Text(10), 通帳残額S Text(10), 摘要S Text(40), 年 Text(2), 月 Text(2), 日 Text(2));

CREATE TABLE wk予算整理簿 (
  年度 INTEGER DEFAULT 0, 年月日 Date, 会計名コード Text(6), 項 Text(10), 目 Text(10), 節 Text(10),
  摘要 Text(44), 収入予定額 CURRENCY DEFAULT 0, 収入額 CURRENCY DEFAULT 0, 収入未済額 CURRENCY DEFAULT 0,
  SEQ INTEGER DEFAULT 0, PAGE INTEGER DEFAULT 0, GYO INTEGER DEFAULT 0, LINE INTEGER DEFAULT 0,
  収入予定額S Text(10), 収入額S Text(10), 収入未済額S Text(10), 摘要S Text(40), 年 Text(2), 月 Text(2), 日 Text(2),
  会計SEQ Text(7));

CREATE TABLE wk日計表 (
  年度 INTEGER DEFAULT 0, 年月日 Date, 会計名コード Text(6), 項 Text(10), 目 Text(10), 節 Text(10),
  摘要 Text(44), 支払先 Text(50), 支出額 CURRENCY DEFAULT 0, SEQ INTEGER DEFAULT 0, PAGE INTEGER DEFAULT 0,
  GYO INTEGER DEFAULT 0, LINE INTEGER DEFAULT 0, 支出額Ｓ Text(10), 摘要Ｓ Text(40), 支払先Ｓ Text(20),
  通帳残額 CURRENCY DEFAULT 0, 通帳残額Ｓ Text(10), SEQK INTEGER DEFAULT 0);

CREATE TABLE wk月別支出 (
  年度 INTEGER DEFAULT 0, 年月日 Date, 会計名コード Text(6), 項 Text(10), 目 Text(10), 節 Text(20),
  予算額 CURRENCY DEFAULT 0,
  支出額１ CURRENCY DEFAULT 0, 支出額２ CURRENCY DEFAULT 0, 支出額３ CURRENCY DEFAULT 0, 支出額４ CURRENCY DEFAULT 0,
  支出額５ CURRENCY DEFAULT 0, 支出額６ CURRENCY DEFAULT 0, 支出額７ CURRENCY DEFAULT 0, 支出額８ CURRENCY DEFAULT 0,
  支出額９ CURRENCY DEFAULT 0, 支出額１０ CURRENCY DEFAULT 0, 支出額１１ CURRENCY DEFAULT 0, 支出額１２ CURRENCY DEFAULT 0,
  支出額０ CURRENCY DEFAULT 0, 支出額合計 CURRENCY DEFAULT 0, 予算残額 CURRENCY DEFAULT 0,
  SEQ INTEGER DEFAULT 0, PAGE INTEGER DEFAULT 0, GYO INTEGER DEFAULT 0, LINE INTEGER DEFAULT 0,
  予算額S Text(11), 支出額１S Text(10), 支出額２S Text(10), 支出額３S Text(10), 支出額４S Text(10),
  支出額５S Text(10), 支出額６S Text(10), 支出額７S Text(10), 支出額８S Text(10), 支出額９S Text(10),
  支出額１０S Text(10), 支出額１１S Text(10), 支出額１２S Text(10), 支出額０S Text(10),
  支出額合計S Text(11), 予算残額S Text(11), 計 Text(20));

-- Only the unused frmPrnChosho.sub合計処理 reads this one; names of its text columns are guesses.
CREATE TABLE wk予算書 (
  年度 INTEGER DEFAULT 0, 年月日 Date, 会計名コード Text(6), 項 Text(10), 目 Text(10), 節 Text(20),
  摘要 Text(44), 予算額 CURRENCY DEFAULT 0, 前年度予算額 CURRENCY DEFAULT 0, 比較増減 CURRENCY DEFAULT 0,
  SEQ INTEGER DEFAULT 0, PAGE INTEGER DEFAULT 0, GYO INTEGER DEFAULT 0, LINE INTEGER DEFAULT 0,
  予算額S Text(10), 前年度予算額S Text(10), 比較増減S Text(10), 摘要S Text(40), 年 Text(2), 月 Text(2), 日 Text(2));
