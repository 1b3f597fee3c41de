-- Stand-in data for the shop's Oracle server: a small sample of the master rows that the
-- suite's other programs keep, loaded by stubs/oracle-standin.sh after src/DB/schema.sql.
INSERT INTO maker VALUES (1, 10, 'ウェルボーロ'), (1, 20, 'メイト');

INSERT INTO bumon VALUES (1, 100, 'ジャケット', 1), (1, 200, 'シャツ', 2), (1, 300, '雑貨', 0);

INSERT INTO sname VALUES
    (1, 3, 1, '春夏'), (1, 3, 2, '秋冬'),
    (1, 1, 1, '定番'), (1, 1, 2, '新作'),
    (1, 2, 1, 'カジュアル');

INSERT INTO kikak VALUES
    (1, 100, 1, 0, '素材'), (1, 100, 1, 1, 'ウール'), (1, 100, 1, 2, '綿'),
    (1, 100, 2, 0, '柄'),   (1, 100, 2, 1, '無地'),   (1, 100, 2, 2, 'チェック'),
    (1, 100, 3, 0, '丈'),   (1, 100, 3, 1, 'ショート'),
    (1, 100, 4, 0, '襟'),   (1, 100, 4, 1, 'テーラード'),
    (1, 100, 5, 0, '裏地'), (1, 100, 5, 1, 'あり'),
    (1, 100, 6, 0, '産地'), (1, 100, 6, 1, '国産'),
    (1, 200, 1, 0, '袖'),   (1, 200, 1, 1, '長袖');

INSERT INTO lbcnt VALUES (1, 1, '織ネーム'), (1, 2, 'プリント');

INSERT INTO tanto VALUES (1, 1, '山田 太郎', 0, 1), (1, 2, '佐藤 花子', 1234, 2);

INSERT INTO msg VALUES (32, 32, 'パスワードが違います。');

INSERT INTO hinban (kaisya, maker, hinban, nm, kisetu, item, kikakcd1, kikakcd2,
                    hinkubn1, hinkubn2, labelno, itak, genka, pres, ukin)
VALUES (1, 10, 'A1001', 'ウールジャケット', 2, 100, 1, 2, 1, 1, 1, 0, 12000, 500, 39000),
       (1, 20, 'S2001', '長袖シャツ', 1, 200, 1, 0, 2, 1, 2, 1, 3000, 0, 9800);

INSERT INTO syohn VALUES
    (1, 1000100101, 10, 'A1001', 'M', '紺', 0, 19500, 12000, 500, 39000, 20260901),
    (1, 1000100102, 10, 'A1001', 'L', '紺', 0, 19500, 12000, 500, 39000, 20260901),
    (1, 2000200101, 20, 'S2001', 'F', '白', 1, 4900, 3000, 0, 9800, 20260315);
