-- Stand-in schema of the register's PcMst.dat (host data: the register program owns the real file).
-- Written from the columns Regi.SendRegi*ToDb write; the data stand-in creates PcMst.dat from it.
CREATE TABLE [T_商品マスタ] (
  [商品コード] VARCHAR(20) PRIMARY KEY, [予備コード] VARCHAR(20),
  [商品名] VARCHAR(50), [商品名2] VARCHAR(50), [商品名3] VARCHAR(50), [フリガナ] VARCHAR(30),
  [部門コード] INT, [仕入先コード] DOUBLE, [単価] CURRENCY, [原価] CURRENCY, [消費税区分] INT,
  [登録日] DATETIME, [変更日] DATETIME,
  [単価1] CURRENCY, [単価2] CURRENCY, [単価3] CURRENCY, [単価4] CURRENCY, [単価5] CURRENCY,
  [単位] VARCHAR(10), [端数計算方法] INT
);
CREATE TABLE [T_仕入先マスタ] (
  [仕入先コード] DOUBLE PRIMARY KEY, [仕入先名] VARCHAR(40), [登録日] DATETIME, [変更日] DATETIME
);
CREATE TABLE [T_得意先マスタ] (
  [得意先コード] DOUBLE PRIMARY KEY, [得意先名] VARCHAR(40), [フリガナ] VARCHAR(20), [郵便番号] VARCHAR(8),
  [住所1] VARCHAR(50), [住所2] VARCHAR(50), [電話番号] VARCHAR(13), [FAX番号] VARCHAR(13),
  [得意先区分コード] INT, [売掛現在残] CURRENCY, [登録日] DATETIME, [変更日] DATETIME
);
CREATE TABLE [T_担当者マスタ] (
  [担当者コード] INT PRIMARY KEY, [担当者名] VARCHAR(20), [フリガナ] VARCHAR(10), [作成日時] DATETIME, [更新日時] DATETIME
);
CREATE TABLE [T_部門マスタ] (
  [部門コード] INT PRIMARY KEY, [部門名] VARCHAR(20), [売上課税区分] INT, [作成日時] DATETIME, [更新日時] DATETIME
);
CREATE TABLE [T_得意先区分マスタ] (
  [得意先区分コード] INT PRIMARY KEY, [得意先区分名] VARCHAR(20), [作成日時] DATETIME, [更新日時] DATETIME
);
CREATE TABLE [T_得意先別商品別単価マスタ] (
  [得意先コード] DOUBLE, [商品コード] VARCHAR(20), [単価] CURRENCY, [税区分] INT,
  PRIMARY KEY ([得意先コード], [商品コード])
);
CREATE TABLE [T_現在庫マスタ] (
  [コード] VARCHAR(20) PRIMARY KEY, [商品名] VARCHAR(50), [倉庫コード] INT, [倉庫名] VARCHAR(50),
  [現在庫] DOUBLE, [適正在庫] DOUBLE, [更新日] DATETIME
);
