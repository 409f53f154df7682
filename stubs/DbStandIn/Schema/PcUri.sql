-- Stand-in schema of the register's PcUri.dat (host data: the register program owns the real file).
-- Written from the columns Regi.GetUriageDataFromDb / RegiDataImport read; the data stand-in creates PcUri.dat from it.
CREATE TABLE [T_売上伝票] (
  [登録番号] INTEGER PRIMARY KEY AUTOINCREMENT,
  [レジ番号] INT, [売上区分] INT, [システム日付] DATETIME, [伝票番号] INT,
  [得意先コード] DOUBLE, [担当者コード] DOUBLE,
  [金額] CURRENCY, [消費税] CURRENCY, [クレジット] CURRENCY, [金券] CURRENCY, [クーポン券] CURRENCY,
  [振込] CURRENCY, [Edy] CURRENCY, [総額] CURRENCY, [預り金額] CURRENCY, [おつり] CURRENCY,
  [実売上日付] DATETIME, [付加ポイント] INT, [クレジットコード] INT,
  [クレジット名] VARCHAR(50), [金券名] VARCHAR(50), [クーポン券名] VARCHAR(50),
  [客層コード] INT, [レジ担当者コード] DOUBLE, [金券枚数] INT, [レシート再発行] INT, [領収書再発行] INT
);
CREATE TABLE [T_売上伝票明細] (
  [売上伝票登録番号] INT, [売上伝票番号明細] INT, [経費登録番号] INT, [行] INT, [取引区分] INT, [税区分] INT,
  [商品コード] VARCHAR(20), [商品名] VARCHAR(50), [数量] INT, [TMP数量] INT,
  [単価] CURRENCY, [割引] INT, [値引] CURRENCY, [金額] CURRENCY, [消費税] CURRENCY, [本体価格] CURRENCY,
  [操作コード] VARCHAR(10), [割引金額] INT, [値引金額] CURRENCY, [ポイント加算] INT,
  [単位] VARCHAR(10), [HT担当者コード] VARCHAR(20), [OES伝票番号] VARCHAR(20), [人数] INT,
  PRIMARY KEY ([売上伝票登録番号], [売上伝票番号明細])
);
