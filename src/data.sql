-- The database file named data that the program opens: its two tables, at version 1.01.
CREATE TABLE kanri (
    管理ID INTEGER,
    名前 TEXT,
    名前カナ TEXT,
    郵便番号 TEXT,
    住所 TEXT,
    住所カナ TEXT,
    電話番号 TEXT,
    生年月日 TEXT,
    年齢 INTEGER,
    年賀 TEXT,
    暑中 TEXT,
    残暑 TEXT,
    寒中 TEXT,
    喪中 TEXT,
    メモ TEXT,
    削除フラグ BIT
);
CREATE TABLE バージョン (
    バージョン情報 TEXT
);
INSERT INTO バージョン VALUES ('1.01');
