-- fentaDex sample data: a small ward, three admitted patients (today = 2026-12-15).
-- Idempotent: every table is emptied first (TRUNCATE also resets the AUTO_INCREMENT keys),
-- then filled. Run after schema.sql:  mysql < db/schema.sql && mysql < db/sample.sql
--
-- Patients (all still admitted, it_teymd = ''):
--   it_auto 1  chart 10001  김영수  admitted 20261120 10:30  bed 101-0101-01  office 01 (내과1)
--              jinryo1.jr202612 order row on 20261220 + meal on 20261220 -> discharge warnings
--   it_auto 2  chart 10002  이순자  admitted 20261201 14:00  bed 101-0102-01  office 02 (외과)
--              returned outing 20261205, overnight leave 20261213-20261216 not yet returned
--   it_auto 3  chart 12345  박민호  admitted 20261205 09:15  bed 102-0201-01 -> 102-0201-02 on
--              20261210 11:00 (bed change)  office 03 (신경과); returned overnight leave 20261207-08
-- Resident numbers are plain text (Encryptsql/Decryptsql keep values plain), enctype ''.
-- Users (password '1234'): admin (part 9, bu 06, office 01), nurse1 (bu 11, station 01),
-- doc01 (bu 06, office 01). admin, doc01 and doctor 01 carry a small PNG signature.
-- Tables created at run time (jrYYYYMM, d########, emrsignYYYY) are dropped first; the sample
-- then creates jinryo1.jr202612 itself.

SET NAMES utf8mb4;
USE fentadex;

-- Drop the tables the code creates at run time from the templates (jinryo1/mis1 jrYYYYMM,
-- fentadex d######## / hd######## and emrsignYYYY), so earlier test runs leave nothing behind.
SET @runtime_tables = (
  SELECT GROUP_CONCAT(CONCAT('`', table_schema, '`.`', table_name, '`'))
    FROM information_schema.tables
   WHERE (table_schema IN ('jinryo1', 'mis1') AND table_name REGEXP '^jr[0-9]{6}$')
      OR (table_schema = 'fentadex' AND (table_name REGEXP '^h?d[0-9]{8}$' OR table_name REGEXP '^emrsign[0-9]{4}$')));
SET @drop_sql = IF(@runtime_tables IS NULL, 'DO 0', CONCAT('DROP TABLE IF EXISTS ', @runtime_tables));
PREPARE drop_runtime FROM @drop_sql;
EXECUTE drop_runtime;
DEALLOCATE PREPARE drop_runtime;

TRUNCATE TABLE it;
TRUNCATE TABLE itlog;
TRUNCATE TABLE ich;
TRUNCATE TABLE ichlog;
TRUNCATE TABLE bsh;
TRUNCATE TABLE bshlog;
TRUNCATE TABLE stayoverlist;
TRUNCATE TABLE jsd;
TRUNCATE TABLE jsdlog;
TRUNCATE TABLE addorder;
TRUNCATE TABLE doctor;
TRUNCATE TABLE `user`;
TRUNCATE TABLE bs;
TRUNCATE TABLE bsbase;
TRUNCATE TABLE kt;
TRUNCATE TABLE employee;
TRUNCATE TABLE so;
TRUNCATE TABLE wj;
TRUNCATE TABLE bh;
TRUNCATE TABLE computer;
TRUNCATE TABLE me;
TRUNCATE TABLE odr;
TRUNCATE TABLE consult;
TRUNCATE TABLE besiklist;
TRUNCATE TABLE schedule;
TRUNCATE TABLE cs2002.jsd;
TRUNCATE TABLE ldrg.silver_patient_info;

-- ---------------------------------------------------------------------------------------------
-- Offices / doctors. kwamok < '80' western medicine, >= '80' Korean medicine. Office 04 stopped
-- on 20241231 (not in force today). doctor_saup '1' -> order databases jinryo1 / mis1.
-- ---------------------------------------------------------------------------------------------
INSERT INTO doctor (doctor_code, doctor_ymd, doctor_jungji, doctor_myung, doctor_name, doctor_kwamok, doctor_saup, doctor_meonheo, doctor_sign) VALUES
 ('01', '20200101', '',         '내과1',    '김철수', '01', '1', '10234', X'89504E470D0A1A0A0000000D494844520000003C000000140800000000F46801F5000000564944415478DABDD44B0E00100C00D1B9FFA5492CFC49CD42D3A5A7510A4A2415D430B8DFC060ED590F60B0F09C1A68F093E77E8106073DFDF2299B1F325039529FF80336F8E2791D2083B71E37C0064F9EDF1F48F5195B88E941F7CCC90F0000000049454E44AE426082'),
 ('02', '20200101', '',         '외과',     '이민호', '02', '1', '20345', NULL),
 ('03', '20200101', '',         '신경과',   '박지훈', '03', '1', '30456', NULL),
 ('04', '20200101', '20241231', '내과2',    '최은영', '01', '1', '40567', NULL),
 ('81', '20200101', '',         '한방내과', '정한수', '80', '1', '5678',  NULL);

-- ---------------------------------------------------------------------------------------------
-- Users (user_pass plain). part '9' = administrator; bu '06' doctor, '11' nurse;
-- jinchal = office code for doctors, station code for nurses. user_jungji > today = active.
-- ---------------------------------------------------------------------------------------------
INSERT INTO `user` (user_id, user_pass, user_name, user_part, user_bu, user_jinchal, user_ymd, user_jungji, user_sign) VALUES
 ('admin',  '1234', '관리자', '9', '06', '01', '20200101', '99991231', X'89504E470D0A1A0A0000000D494844520000003C000000140800000000F46801F5000000564944415478DABDD44B0E00100C00D1B9FFA5492CFC49CD42D3A5A7510A4A2415D430B8DFC060ED590F60B0F09C1A68F093E77E8106073DFDF2299B1F325039529FF80336F8E2791D2083B71E37C0064F9EDF1F48F5195B88E941F7CCC90F0000000049454E44AE426082'),
 ('nurse1', '1234', '한지민', '1', '11', '01', '20200101', '99991231', NULL),
 ('doc01',  '1234', '김철수', '1', '06', '01', '20200101', '99991231', X'89504E470D0A1A0A0000000D494844520000003C000000140800000000F46801F5000000564944415478DABDD44B0E00100C00D1B9FFA5492CFC49CD42D3A5A7510A4A2415D430B8DFC060ED590F60B0F09C1A68F093E77E8106073DFDF2299B1F325039529FF80336F8E2791D2083B71E37C0064F9EDF1F48F5195B88E941F7CCC90F0000000049454E44AE426082');

-- ---------------------------------------------------------------------------------------------
-- Stations and wards, rooms
-- ---------------------------------------------------------------------------------------------
INSERT INTO bsbase (bsb_index, bsb_station, bsb_stationname, bsb_ward, bsb_wardname) VALUES
 ('1', '01', '1병동 스테이션', '',    ''),
 ('2', '01', '',               '101', '101병동'),
 ('2', '01', '',               '102', '102병동');

-- bed code = ward(3) + room(4) + bed(2); bs_etc3 '1' = reduction-deferral room (감산유예병실)
INSERT INTO bs (bs_dong, bs_sil, bs_symd, bs_eymd, bs_bed, bs_gubun, bs_myung, bs_etc3) VALUES
 ('101', '0101', '20200101', '99991231', '4', '1', '0101호', '0'),
 ('101', '0102', '20200101', '99991231', '2', '1', '0102호', '1'),
 ('102', '0201', '20200101', '99991231', '4', '1', '0201호', '0'),
 ('102', '0202', '20200101', '99991231', '2', '1', '0202호', '0');

-- ---------------------------------------------------------------------------------------------
-- Code table: group 16 = departments (sub-code 00 is the group header), group 48
-- ---------------------------------------------------------------------------------------------
INSERT INTO kt (kt_code, kt_myung) VALUES
 ('1600', '진료과'),
 ('1601', '내과'),
 ('1602', '외과'),
 ('1603', '신경과'),
 ('1680', '한방내과'),
 ('4800', '그룹'),
 ('4801', '1그룹'),
 ('4802', '2그룹');

-- Staff licences: bcode '30' nurse, '31' social worker
INSERT INTO employee (emp_code, emp_name, emp_bcode, emp_ymd, emp_eymd, emp_meonheo) VALUES
 ('N001', '한지민', '30', '20200101', '99991231', '123456'),
 ('N002', '박수진', '30', '20200101', '99991231', '234567'),
 ('S001', '정다은', '31', '20200101', '99991231', '1-12345');

-- Stock phrases: 'C' leave reasons; '10' transfer requests; '11' transfer replies
INSERT INTO so (so_gubun, so_code, so_myung) VALUES
 ('C',  '01', '가족 행사 참석'),
 ('C',  '02', '자택 방문(주말 외박)'),
 ('C',  '03', '개인 용무(은행, 관공서)'),
 ('10', '01', '협진 및 전과 요청드립니다.'),
 ('10', '02', '증상 악화로 전과 요청드립니다.'),
 ('11', '01', '전과 수락합니다.'),
 ('11', '02', '협진 후 재의뢰 바랍니다.');

-- Workstations: computer_bigo starting '03', '04', '05' receive leave messages, '06' doctors' offices;
-- computer_jinchal is the station (nurses) or office (doctors) code
INSERT INTO computer (computer_name, computer_bigo, computer_jinchal) VALUES
 ('ADM-01', '01 원무과',         ''),
 ('DR-01',  '06 내과1 진료실',   '01'),
 ('DR-02',  '06 외과 진료실',    '02'),
 ('NS-101', '03 1병동 간호사실', '01'),
 ('NS-102', '04 1병동 처치실',   '01');

-- ---------------------------------------------------------------------------------------------
-- Patients: master (wj), insurance history (bh)
-- ---------------------------------------------------------------------------------------------
INSERT INTO wj (wj_chart, wj_suname, wj_jumin, wj_enctype, wj_sex, wj_birthday, wj_tel, wj_hptel, wj_address) VALUES
 ('10001', '김영수', '4503121234567', '', '남', '19450312', '02-123-4567', '010-1234-5678', '서울시 중구 세종대로 1'),
 ('10002', '이순자', '5208072234567', '', '여', '19520807', '02-234-5678', '010-2345-6789', '서울시 종로구 율곡로 2'),
 ('12345', '박민호', '6011251234567', '', '남', '19601125', '031-345-6789', '010-3456-7890', '경기도 수원시 팔달구 3');

INSERT INTO bh (bh_chart, bh_yuhyung, bh_chymd, bh_saupkiho, bh_jungno, bh_piboname, bh_jongbl, bh_okymd) VALUES
 ('10001', '04', '20200101', '11001234', '51234567890', '김영수', '1', ''),
 ('10002', '04', '20200101', '11005678', '52345678901', '김동수', '2', ''),
 ('12345', '04', '20200101', '31009876', '53456789012', '박민호', '1', '');

-- ---------------------------------------------------------------------------------------------
-- Admissions (it). it_etc7/it_etc8: order day (chart 10001 weekly on Monday '1'/'02').
-- ---------------------------------------------------------------------------------------------
INSERT INTO it (it_auto, it_chart, it_ibymd, it_ibtime, it_saup, it_fymd, it_jinchal, it_chojae, it_gubun, it_suname, it_jumin,
                it_teymd, it_tetime, it_bscode, it_tedaegi, it_username, it_etc2, it_etc7, it_etc8, it_sangkumak, it_dc, it_indate,
                it_enctype, it_birthday, it_sex, it_guardianname, it_guardiantel)
VALUES
 (1, '10001', '20261120', '1030', '1', '20261120', '01', '1', '1', '김영수', '4503121234567',
     '', '', '101010101', '0', 'admin', '1', '1', '02', 0, '0', '20261120103000',
     '', '19450312', '남', '김민준', '010-1111-2222'),
 (2, '10002', '20261201', '1400', '1', '20261201', '02', '1', '1', '이순자', '5208072234567',
     '', '', '101010201', '0', 'admin', '1', '0', '00', 0, '0', '20261201140000',
     '', '19520807', '여', '김지은', '010-3333-4444'),
 (3, '12345', '20261205', '0915', '1', '20261205', '03', '1', '1', '박민호', '6011251234567',
     '', '', '102020102', '0', 'admin', '1', '0', '00', 0, '0', '20261205091500',
     '', '19601125', '남', '박서연', '010-5555-6666');

-- Billing periods (ich): main period ch_jabo '0', ch_gubun '0', open end
INSERT INTO ich (ch_auto, ch_itauto, ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_jabo, ch_kwamok, ch_gubun,
                 ch_toyakilsu, ch_bonkumak, ch_dc, ch_indate, ch_inuser)
VALUES
 (1, 1, '10001', '20261120', '1', '04', '20261120', '', '0', '01', '0', 0, 0, '0', '20261120103000', 'admin'),
 (2, 2, '10002', '20261201', '1', '04', '20261201', '', '0', '02', '0', 0, 0, '0', '20261201140000', 'admin'),
 (3, 3, '12345', '20261205', '1', '04', '20261205', '', '0', '03', '0', 0, 0, '0', '20261205091500', 'admin');

-- Doctor/bed history (bsh): first row at admission bsh_gubun '0'; chart 12345 bed change '1'.
-- Signature keys '0' = none.
INSERT INTO bsh (bsh_auto, bsh_itauto, bsh_chart, bsh_ibymd, bsh_ymd, bsh_bscode, bsh_etc1, bsh_etc2, bsh_etc3, bsh_jinchal, bsh_time,
                 bsh_sayu, bsh_dc, bsh_indate, bsh_inuser, bsh_insign, bsh_upsign, bsh_dcsign, bsh_gubun, bsh_fromjinchal,
                 bsh_frombscode, bsh_status, bsh_reqsign, bsh_repsign)
VALUES
 (1, 1, '10001', '20261120', '20261120', '101010101', '', '', '0', '01', '1030', '입원', '0', '20261120103000', 'admin', '0', '0', '0', '0', '',   '',          '0', '0', '0'),
 (2, 2, '10002', '20261201', '20261201', '101010201', '', '', '0', '02', '1400', '입원', '0', '20261201140000', 'admin', '0', '0', '0', '0', '',   '',          '0', '0', '0'),
 (3, 3, '12345', '20261205', '20261205', '102020101', '', '', '0', '03', '0915', '입원', '0', '20261205091500', 'admin', '0', '0', '0', '0', '',   '',          '0', '0', '0'),
 (4, 3, '12345', '20261205', '20261210', '102020102', '', '', '0', '03', '1100', '창가 병상 요청', '0', '20261210110000', 'nurse1', '0', '0', '0', '1', '03', '102020101', '0', '0', '0');

-- ---------------------------------------------------------------------------------------------
-- Outings ('0') and overnight leaves ('1'). sol_check '1' returned; open leave: sol_rymd '99991231'.
-- ---------------------------------------------------------------------------------------------
INSERT INTO stayoverlist (sol_auto, sol_itauto, sol_index, sol_check, sol_saup, sol_chart, sol_ibymd, sol_symd, sol_stime, sol_eymd, sol_etime,
                          sol_rymd, sol_rtime, sol_suname, sol_sex, sol_age, sol_bscode, sol_guardianname, sol_relation, sol_tel, sol_hptel,
                          sol_reason, sol_doctor, sol_nurse, sol_damdang, sol_dc, sol_indate, sol_inuser, sol_etc1)
VALUES
 (1, 1, '0', '1', '1', '10001', '20261120', '20261210', '130000', '20261210', '170000', '20261210', '163000', '김영수', '남', '81', '101010101',
     '김민준', '아들', '02-123-4567', '010-1111-2222', '개인 용무(은행, 관공서)', '01', '한지민', '', '0', '20261210125500', 'nurse1', '1'),
 (2, 2, '0', '1', '1', '10002', '20261201', '20261205', '130000', '20261205', '170000', '20261205', '163000', '이순자', '여', '74', '101010201',
     '김지은', '딸', '02-234-5678', '010-3333-4444', '가족 행사 참석', '02', '한지민', '', '0', '20261205125000', 'nurse1', '1'),
 (3, 2, '1', '0', '1', '10002', '20261201', '20261213', '100000', '20261216', '180000', '99991231', '', '이순자', '여', '74', '101010201',
     '김지은', '딸', '02-234-5678', '010-3333-4444', '자택 방문(주말 외박)', '02', '한지민', '', '0', '20261213093000', 'nurse1', '1'),
 (4, 3, '1', '1', '1', '12345', '20261205', '20261207', '140000', '20261208', '180000', '20261208', '173000', '박민호', '남', '66', '102020101',
     '박서연', '딸', '031-345-6789', '010-5555-6666', '자택 방문(주말 외박)', '03', '한지민', '', '0', '20261207133000', 'nurse1', '1');

-- ---------------------------------------------------------------------------------------------
-- Discharge-job tables: an open PRN order, a consultation, a schedule, meals
-- (chart 10001 has a lunch on 20261220, after a discharge on e.g. 20261218)
-- ---------------------------------------------------------------------------------------------
INSERT INTO odr (or_chart, or_ibymd, or_ymd, or_eymd, or_code, or_myung, or_dc, or_indate, or_inuser) VALUES
 ('10001', '20261120', '20261201', '99991231', 'PRN01', '타이레놀정 500mg PRN (발열 시)', '0', '20261201090000', 'doc01'),
 ('10002', '20261201', '20261202', '20261210', 'PRN02', '수면제 PRN (불면 시)',           '0', '20261202090000', 'admin');

INSERT INTO consult (con_chart, con_ibymd, con_ymd, con_endymd, con_jinchal, con_myung, con_dc) VALUES
 ('10001', '20261120', '20261201', '20261231', '03', '신경과 협진', '0');

INSERT INTO schedule (sc_chart, sc_ymd, sc_eymd, sc_end, sc_myung) VALUES
 ('10001', '20261222', '20261222', '0', '재활치료'),
 ('10002', '20261218', '20261218', '0', 'CT 촬영');

INSERT INTO besiklist (bl_chart, bl_ymd, bl_b_gubun, bl_b_cancel, bl_l_gubun, bl_l_cancel, bl_d_gubun, bl_d_cancel) VALUES
 ('10001', '20261215', '01', '0', '01', '0', '01', '0'),
 ('10001', '20261220', '',   '0', '01', '0', '',   '0'),
 ('10002', '20261215', '02', '0', '02', '0', '02', '1');

-- ---------------------------------------------------------------------------------------------
-- ldrg.silver_patient_info: matched by chartno and indat (= it_fymd)
-- ---------------------------------------------------------------------------------------------
INSERT INTO ldrg.silver_patient_info (chartno, indat, ward, room) VALUES
 ('10001', '20261120', '101', '0101'),
 ('10002', '20261201', '101', '0102'),
 ('12345', '20261205', '102', '0201');

-- ---------------------------------------------------------------------------------------------
-- Orders of the current month in jinryo1.jr202612 (the code creates such tables itself with
-- fentadex.jinryo as the template). Chart 10001 has an order on 20261220 -> discharge warning;
-- charts 10002 and 12345 have only orders on or before today.
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS jinryo1.jr202612 LIKE fentadex.jinryo;
TRUNCATE TABLE jinryo1.jr202612;

INSERT INTO jinryo1.jr202612 (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_dd, jr_ymd, jr_chojae, jr_yewe, jr_time,
                              jr_username, jr_suname, jr_jumin, jr_sex, jr_age, jr_saupkiho, jr_jungno, jr_piboname, jr_jongbl,
                              jr_kwamok, jr_simsa, jr_dc, jr_indate, jr_insign, jr_enctype)
VALUES
 ('1', '1', '10001', '04', '01', '10', '20261210', '1', '', '0900', 'doc01', '김영수', '4503121234567', '남', 81, '11001234', '51234567890', '김영수', '1', '01', '0', '0', '20261210090000', '0', ''),
 ('1', '1', '10001', '04', '01', '20', '20261220', '1', '', '0900', 'doc01', '김영수', '4503121234567', '남', 81, '11001234', '51234567890', '김영수', '1', '01', '0', '0', '20261215090000', '0', ''),
 ('1', '1', '10002', '04', '02', '14', '20261214', '1', '', '0930', 'admin', '이순자', '5208072234567', '여', 74, '11005678', '52345678901', '김동수', '2', '02', '0', '0', '20261214093000', '0', ''),
 ('1', '1', '12345', '04', '03', '15', '20261215', '1', '', '1000', 'admin', '박민호', '6011251234567', '남', 66, '31009876', '53456789012', '박민호', '1', '03', '0', '0', '20261215100000', '0', '');

-- frmCovidNatlSupport, frmSpecifyPeriod: a closed COVID support period of chart 10001 (ch_jabo '3',
-- Z002, 20261125-20261130); an open special period (ch_etc4 '3', ICU) of chart 12345 from 20261210;
-- a closed special period (폐렴) of chart 10002, 20261203-20261206.
INSERT INTO ich (ch_auto, ch_itauto, ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_jabo, ch_kwamok, ch_gubun,
                 ch_toyakilsu, ch_bonkumak, ch_etc4, ch_etc5, ch_etc7, ch_etc9, ch_dc, ch_indate, ch_inuser)
VALUES
 (4, 1, '10001', '20261120', '1', '04', '20261125', '20261130', '3', '01', '1', 0, 0, '3', '0', 'Z002', '0', '0', '20261125090000', 'admin'),
 (5, 3, '12345', '20261205', '1', '04', '20261210', '', '0', '03', '0', 0, 0, '3', '0', '', '3', '0', '20261210110000', 'admin'),
 (6, 2, '10002', '20261201', '1', '04', '20261203', '20261206', '0', '02', '1', 0, 0, '3', '0', '', '1', '0', '20261203090000', 'admin');

-- ---------------------------------------------------------------------------------------------
-- frmExchange: a discharged car-insurance stay (ch_yuhyung '07'): chart 10009 최지우, admitted
-- 20261001 10:00, discharged 20261020 11:00, bed 101-0102-02 (room 101/0102 is a reduction-deferral
-- room, bs_etc3 '1'), office 02, 2/3-bed reason 'W'. Opened on a date of the stay it shows the
-- reason group "자동차보험 2,3인실 입원사유" (WKSREC(1).kSetup10 'M', kSetup4 not 'Y'), or with
-- kSetup4 'Y' the box "감산유예병실 적용 안함".
-- frmTransfer: on 20261005 office 02 asked office 01 to take the stay over (bsh_gubun '2', status
-- '1' = request written, no reply yet), so it_jinchal is 01 and office 01 finds it on its reply list.
-- ---------------------------------------------------------------------------------------------
INSERT INTO it (it_chart, it_ibymd, it_ibtime, it_saup, it_fymd, it_jinchal, it_chojae, it_gubun, it_suname, it_jumin,
                it_teymd, it_tetime, it_bscode, it_tedaegi, it_username, it_etc2, it_etc7, it_etc8, it_sangkumak, it_dc, it_indate,
                it_enctype, it_birthday, it_sex)
VALUES ('10009', '20261001', '1000', '1', '20261001', '01', '1', '2', '최지우', '9103152234567',
        '20261020', '1100', '101010202', '3', 'admin', '1', '0', '00', 0, '0', '20261001100000', '', '19910315', '여');

INSERT INTO ich (ch_itauto, ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_jabo, ch_kwamok, ch_gubun,
                 ch_toyakilsu, ch_bonkumak, ch_dc, ch_indate, ch_inuser)
SELECT it_auto, '10009', '20261001', '1', '07', '20261001', '20261020', '0', '02', '2', 0, 0, '0', '20261001100000', 'admin'
  FROM it WHERE it_chart = '10009' AND it_ibymd = '20261001';

INSERT INTO bsh (bsh_itauto, bsh_chart, bsh_ibymd, bsh_ymd, bsh_bscode, bsh_etc1, bsh_etc2, bsh_etc3, bsh_jinchal, bsh_time,
                 bsh_sayu, bsh_dc, bsh_indate, bsh_inuser, bsh_insign, bsh_upsign, bsh_dcsign, bsh_gubun, bsh_fromjinchal,
                 bsh_frombscode, bsh_status, bsh_reqsign, bsh_repsign)
SELECT it_auto, '10009', '20261001', '20261001', '101010202', 'W', '', '0', '02', '1000', '입원', '0', '20261001100000', 'admin',
       '0', '0', '0', '0', '', '', '0', '0', '0'
  FROM it WHERE it_chart = '10009' AND it_ibymd = '20261001';

INSERT INTO bsh (bsh_itauto, bsh_chart, bsh_ibymd, bsh_ymd, bsh_bscode, bsh_etc3, bsh_jinchal, bsh_time, bsh_dc, bsh_indate, bsh_inuser,
                 bsh_insign, bsh_upsign, bsh_dcsign, bsh_gubun, bsh_fromjinchal, bsh_status, bsh_request, bsh_reqdate, bsh_requser,
                 bsh_reqsign, bsh_repsign)
SELECT it_auto, '10009', '20261001', '20261005', '101010202', '0', '01', '0900', '0', '20261005090000', 'admin',
       '0', '0', '0', '2', '02', '1', '증상 악화로 전과 요청드립니다.\n내과적 평가 부탁드립니다.', '20261005090000', 'admin', '0', '0'
  FROM it WHERE it_chart = '10009' AND it_ibymd = '20261001';
