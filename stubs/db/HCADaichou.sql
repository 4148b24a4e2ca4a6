-- Stand-in for HCADaichou (DSN HCADaichou), the office ledger of the insurer's ledger system, which is
-- another product: the service-office table the program reads office names from, with a few rows.

CREATE TABLE [D5211_事業所台帳_サービス] (
    [事業所番号] TEXT(10) NOT NULL,
    [異動年月日] INTEGER NOT NULL,
    [事業所名] TEXT(100),
    CONSTRAINT [PrimaryKey] PRIMARY KEY ([事業所番号],[異動年月日])
);
INSERT INTO [D5211_事業所台帳_サービス] ([事業所番号],[異動年月日],[事業所名]) VALUES
 ('1310100011',20200401,'テスト居宅介護支援センター'),
 ('1310100011',20230401,'テスト居宅介護支援センター本町'),
 ('1310100029',20210401,'テスト地域包括支援センター'),
 ('1310100037',20190401,'テスト訪問介護ステーション');
