-- 店舗マスタ and メッセージマスタ: plain DDL that Oracle and the stand-in both take.
CREATE TABLE TENPO (
    KAISYA          NUMERIC(3)      NOT NULL,   -- 会社
    CD              NUMERIC(5)      NOT NULL,   -- 店舗コード
    NM              VARCHAR(40),                -- 店舗名（漢字）
    KANA            VARCHAR(40),                -- 店舗名（カナ）
    ZIPCD           VARCHAR(8),                 -- 郵便番号
    ADDR1           VARCHAR(60),                -- 住所１
    ADDR2           VARCHAR(60),                -- 住所２
    TEL             VARCHAR(15),                -- 電話番号
    FAX             VARCHAR(15),                -- ＦＡＸ
    GRUP            NUMERIC(3),                 -- 店舗グループ
    GYOUTAICD       NUMERIC(3),                 -- 業態コード
    BUKACD          NUMERIC(3),                 -- 部課コード
    URI_MEMSEKI     NUMERIC(9,2),               -- 売場面積
    NSUU            NUMERIC(5),                 -- 従業員数
    NEXT_TANA_DATE  NUMERIC(8),                 -- 次回棚卸日 yyyymmdd
    TANA_DATE       NUMERIC(8),                 -- 今回棚卸日 yyyymmdd
    ZEN_TANA_DATE   NUMERIC(8),                 -- 前回棚卸日 yyyymmdd
    FBANK           VARCHAR(30),                -- 振込銀行名称
    FSTEN           VARCHAR(30),                -- 振込支店名称
    KKUBN           NUMERIC(1),                 -- 口座種別
    FKOZA           NUMERIC(7),                 -- 口座番号
    FNAME           VARCHAR(40),                -- 口座名称
    FBANKCD         NUMERIC(4),                 -- 振込銀行番号
    FSTENCD         NUMERIC(3),                 -- 振込支店番号
    FNAMEKANA       VARCHAR(40),                -- 口座名称カナ
    FBANKKANA       VARCHAR(30),                -- 振込銀行カナ
    FSTENKANA       VARCHAR(30),                -- 振込支店カナ
    FCODE           NUMERIC(10),                -- 振込依頼人コード
    ZAIMU_CD1       NUMERIC(6),                 -- 財務コード１
    ZAIMU_CD2       NUMERIC(6),                 -- 財務コード２
    ZAIMU_CD3       NUMERIC(6),                 -- 財務コード３
    PRIMARY KEY (KAISYA, CD)
);

CREATE TABLE MSGMST (
    MSG_NO1         NUMERIC(4)      NOT NULL,
    MSG_NO2         NUMERIC(4)      NOT NULL,
    MSG             VARCHAR(200),
    PRIMARY KEY (MSG_NO1, MSG_NO2)
);

INSERT INTO MSGMST (MSG_NO1, MSG_NO2, MSG) VALUES (16, 16, '範囲指定エラーです。開始コードが終了コードより大きくなっています。');
