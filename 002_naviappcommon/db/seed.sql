-- Master rows the library's jobs read (loaded by .ci/db after schema.sql).
-- M_CODE groups: C001 stamp marks, C002 model marks, C003 inspection kind, C006 distance unit,
-- C007 document identity, C009 verdict (LIST_TEXT 保安, SUB_TEXT1 計測), C010 positions,
-- C013 warning reasons, C023 card levels (LIST_TEXT numeric), C024 identity check, C025 measuring
-- positions, K027 official-correction reasons.
INSERT INTO M_CODE (GROUP_ID, LIST_CODE, LIST_TEXT, SEQ_ID, SUB_TEXT1, SUB_TEXT2) VALUES
('C001', 'KU', '国', 1, '国', '[KU]'),
('C001', 'SA', '札幌', 2, '札', '[SA]'),
('C001', 'HA', '函館', 3, '函', '[HA]'),
('C001', 'SE', '仙台', 4, '仙', '[SE]'),
('C001', 'SN', '品川', 5, '品', '[SN]'),
('C001', 'NE', '練馬', 6, '練', '[NE]'),
('C001', 'NI', '新潟', 7, '新', '[NI]'),
('C001', 'NA', '名古屋', 8, '名', '[NA]'),
('C001', 'OS', '大阪', 9, '大', '[OS]'),
('C001', 'HI', '広島', 10, '広', '[HI]'),
('C001', 'KA', '香川', 11, '香', '[KA]'),
('C001', 'FU', '福岡', 12, '福', '[FU]'),
('C001', 'OK', '沖縄', 13, '沖', '[OK]'),
('C002', '1', '改', 1, '(KA)', NULL),
('C002', '2', '改', 2, '[KA]', NULL),
('C002', '3', '試', 3, '[SI]', NULL),
('C003', '1', '新規検査', 1, NULL, NULL),
('C003', '2', '継続検査', 2, NULL, NULL),
('C003', '3', '構造等変更検査', 3, NULL, NULL),
('C003', '4', '予備検査', 4, NULL, NULL),
('C006', '1', 'km', 1, NULL, NULL),
('C006', '2', 'mile', 2, NULL, NULL),
('C007', '1', '同一', 1, NULL, NULL),
('C007', '2', '相違', 2, NULL, NULL),
('C009', '1', '適合', 1, '合格', NULL),
('C009', '2', '不適合', 2, '不合格', NULL),
('C010', '1', '受付', 1, NULL, NULL),
('C010', '2', '計測', 2, NULL, NULL),
('C010', '3', '判定', 3, NULL, NULL),
('C010', '22', '同一性', 22, NULL, NULL),
('C010', '23', '外観１', 23, NULL, NULL),
('C010', '24', '外観２', 24, NULL, NULL),
('C010', '25', '外観３', 25, NULL, NULL),
('C010', '26', '下回り', 26, NULL, NULL),
('C010', '27', 'PM/DS', 27, NULL, NULL),
('C010', '28', 'Ａ', 28, NULL, NULL),
('C010', '29', 'Ｂ', 29, NULL, NULL),
('C010', '30', 'Ｓ', 30, NULL, NULL),
('C010', '31', 'Ｈ', 31, NULL, NULL),
('C010', '32', 'Ｘ', 32, NULL, NULL),
('C013', '1', '盗難車両', 1, NULL, NULL),
('C013', '2', '不正改造車両', 2, NULL, NULL),
('C013', '3', '不適合車両', 3, NULL, NULL),
('C023', '101', '5', 1, 'パスワード初期化', NULL),
('C023', '102', '3', 2, '検査情報照会', NULL),
('C024', '1', '同一', 1, NULL, NULL),
('C024', '2', '未確認', 2, NULL, NULL),
('C024', '3', '相違', 3, NULL, NULL),
('C025', '1', '前', 1, NULL, NULL),
('C025', '2', '後', 2, NULL, NULL),
('C025', '3', '左', 3, NULL, NULL),
('C025', '4', '右', 4, NULL, NULL),
('K027', '1', '打刻の誤読', 1, NULL, NULL),
('K027', '2', '書類の誤記', 2, NULL, NULL),
('K027', '3', '入力の誤り', 3, NULL, NULL);

-- Branch offices by area for the stamp-mark pad (FormC600): area 0 is the national mark.
INSERT INTO M_SHIKYOKU (AREA_ID, GROUP_ID, LIST_CODE) VALUES
(0, 'C001', 'KU'), (1, 'C001', 'SA'), (1, 'C001', 'HA'), (2, 'C001', 'SE'), (3, 'C001', 'SN'),
(3, 'C001', 'NE'), (4, 'C001', 'NI'), (5, 'C001', 'NA'), (6, 'C001', 'OS'), (7, 'C001', 'HI'),
(8, 'C001', 'KA'), (9, 'C001', 'FU'), (10, 'C001', 'OK');

-- The office and its inspection courses.
INSERT INTO M_JIMUSHO (JIMUSHO_CODE, JIMUSHO_NAME, JIMUSHO_SHOW, ORDER_ID, IS_WEATER_CHANGE) VALUES
('001', '品川検査場', '品川', 1, 0);
INSERT INTO M_SHINSA_COURSE (JIMUSHO_CODE, COURSE_ID, ORDER_ID, COURSE_NAME, SHINSA_JUN_HARE, SHINSA_JUN_AME) VALUES
('001', '1', 1, '第１コース', 1, 1),
('001', '2', 2, '第２コース', 1, 1);

-- Non-conformity texts (level 0 item, 1 part, 2 state, 3 detail) for code 01-001-001-001.
INSERT INTO M_FUTEKIGO (TYPE_CODE, LIST_LEVEL, PARENT_ID, NAIYO_GROUP, LIST_ID, LIST_TEXT) VALUES
(22, 0, 0, 0, 1, '同一性'), (22, 1, 1, 0, 1, '車台番号'), (22, 2, 1, 1, 1, '打刻不鮮明'), (22, 3, 1, 1, 1, '－');
-- Brake (type 29) code 90-102-001-001, and the side-slip (type 28) item of the same group 90.
INSERT INTO M_FUTEKIGO (TYPE_CODE, LIST_LEVEL, PARENT_ID, NAIYO_GROUP, LIST_ID, LIST_TEXT) VALUES
(29, 0, 0, 0, 90, 'ブレーキ'), (29, 1, 90, 0, 102, '制動力'), (29, 2, 102, 90, 1, '不足'), (29, 3, 1, 102, 1, '－'),
(28, 0, 0, 0, 90, 'サイドスリップ');
