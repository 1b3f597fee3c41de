-- Tables that SK1230 and its libraries read and write (PostgreSQL).
-- kaisya is the company of every master row.

-- ブランド
CREATE TABLE maker (
    kaisya  integer     NOT NULL,
    cd      integer     NOT NULL,
    nm      varchar(40) NOT NULL,
    PRIMARY KEY (kaisya, cd)
);

-- アイテム(部門); hinkubn is the main code of its product classes in sname
CREATE TABLE bumon (
    kaisya  integer     NOT NULL,
    cd      integer     NOT NULL,
    nm      varchar(40) NOT NULL,
    hinkubn integer     NOT NULL DEFAULT 0,
    PRIMARY KEY (kaisya, cd)
);

-- 規格: the heading of slot kikakcd (1-6) of an item has meis 0, its details meis 1 and up
CREATE TABLE kikak (
    kaisya  integer     NOT NULL,
    bumon   integer     NOT NULL,
    kikakcd integer     NOT NULL,
    meis    integer     NOT NULL,
    nm      varchar(40) NOT NULL,
    PRIMARY KEY (kaisya, bumon, kikakcd, meis)
);

-- 担当者; password 0 means none
CREATE TABLE tanto (
    kaisya   integer     NOT NULL,
    cd       bigint      NOT NULL,
    nm       varchar(40) NOT NULL,
    password integer     NOT NULL DEFAULT 0,
    level    integer     NOT NULL DEFAULT 0,
    PRIMARY KEY (kaisya, cd)
);

-- その他名称: main 3 holds the seasons, the other mains the product classes of an item kind
CREATE TABLE sname (
    kaisya  integer     NOT NULL,
    main    integer     NOT NULL,
    sub     bigint      NOT NULL,
    nm      varchar(40) NOT NULL,
    PRIMARY KEY (kaisya, main, sub)
);

-- ラベル
CREATE TABLE lbcnt (
    kaisya  integer     NOT NULL,
    cd      integer     NOT NULL,
    nm      varchar(40) NOT NULL,
    PRIMARY KEY (kaisya, cd)
);

-- メッセージ
CREATE TABLE msg (
    main    integer      NOT NULL,
    sub     integer      NOT NULL,
    msg1    varchar(200) NOT NULL,
    PRIMARY KEY (main, sub)
);

-- 品番
CREATE TABLE hinban (
    kaisya   integer     NOT NULL,
    maker    integer     NOT NULL,
    hinban   varchar(15) NOT NULL,
    nm       varchar(40) NOT NULL DEFAULT '',
    kisetu   integer     NOT NULL DEFAULT 0,
    item     integer     NOT NULL DEFAULT 0,
    kikakcd1 integer     NOT NULL DEFAULT 0,
    kikakcd2 integer     NOT NULL DEFAULT 0,
    kikakcd3 integer     NOT NULL DEFAULT 0,
    kikakcd4 integer     NOT NULL DEFAULT 0,
    kikakcd5 integer     NOT NULL DEFAULT 0,
    kikakcd6 integer     NOT NULL DEFAULT 0,
    hinkubn1 integer     NOT NULL DEFAULT 0,
    hinkubn2 integer     NOT NULL DEFAULT 0,
    labelno  integer     NOT NULL DEFAULT 0,
    itak     integer     NOT NULL DEFAULT 0,
    genka    numeric(12) NOT NULL DEFAULT 0,
    pres     numeric(12) NOT NULL DEFAULT 0,
    ukin     numeric(12) NOT NULL DEFAULT 0,
    tnmtno   integer     NOT NULL DEFAULT 0,
    pgmid    varchar(10) NOT NULL DEFAULT '',
    tanto    bigint      NOT NULL DEFAULT 0,
    insdate  integer     NOT NULL DEFAULT 0,
    instime  integer     NOT NULL DEFAULT 0,
    upddate  integer     NOT NULL DEFAULT 0,
    updtime  integer     NOT NULL DEFAULT 0,
    PRIMARY KEY (kaisya, maker, hinban)
);

-- 商品: the products of an item number
CREATE TABLE syohn (
    kaisya  integer     NOT NULL,
    cd      bigint      NOT NULL,
    maker   integer     NOT NULL,
    hinban  varchar(15) NOT NULL,
    size    varchar(10) NOT NULL DEFAULT '',
    colo    varchar(10) NOT NULL DEFAULT '',
    itak    integer     NOT NULL DEFAULT 0,
    dkin    numeric(12) NOT NULL DEFAULT 0,
    genka   numeric(12) NOT NULL DEFAULT 0,
    pres    numeric(12) NOT NULL DEFAULT 0,
    ukin    numeric(12) NOT NULL DEFAULT 0,
    ssdate  integer     NOT NULL DEFAULT 0,
    PRIMARY KEY (kaisya, cd)
);
