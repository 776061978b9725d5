-- fentaDex: database layout read off the SQL in src/*.vb and src/Local/*.vb.
--
-- Conventions (as the code uses them):
--   * dates are yyyyMMdd text (VARCHAR(8)), '' = none/open; times are HHmm / HHmmss text;
--     timestamps are yyyyMMddHHmmss text (VARCHAR(14)) from DATE_FORMAT(now(),'%Y%m%d%H%i%s').
--   * text columns are NOT NULL DEFAULT '' so inserts that leave columns out still work.
--   * *_auto keys are BIGINT AUTO_INCREMENT PRIMARY KEY (the code inserts NULL, or 0 for jr_auto,
--     and reads LAST_INSERT_ID()); references to them (*_itauto) are BIGINT NOT NULL DEFAULT 0.
--   * numbers the code writes unquoted or reads without a NULL check are DOUBLE NOT NULL DEFAULT 0.
--   * signature keys (text 'yyyyMM' + 10-digit es_auto, '0' = none) are VARCHAR(30) NULL, because
--     several inserts write NULL into them; signature images are LONGBLOB NULL.
--   * resident numbers (*_jumin) are stored as plain text: Encryptsql/Decryptsql keep values plain.
--   * log tables (itlog, ichlog, bshlog, jsdlog) hold their own log columns first and then every
--     column of the logged table in the same order, so
--       INSERT INTO itlog SELECT NULL, <date>, <computer>, it.* FROM it WHERE ...
--     works as well as the code's explicit column lists.
--
-- Databases: fentadex (WSREC.DBDir, main), jinryo1 (WSREC.JinryoDir & saup 1) and mis1
-- (WSREC.MisDir & saup 1) for the monthly jrYYYYMM order tables, cs2002 (jsd for DpQuery),
-- ldrg (silver_patient_info).
-- Tables created at run time from templates kept in fentadex:
--   jrYYYYMM   <- fentadex.jinryo (jinryo1) / fentadex.hjinryo (mis1)
--   d######## / hd######## <- fentadex.history
--   emrsignYYYY <- fentadex.emrsign
-- e.g. CREATE TABLE IF NOT EXISTS jinryo1.jr202612 LIKE fentadex.jinryo;

CREATE DATABASE IF NOT EXISTS fentadex CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS jinryo1  CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS mis1     CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS cs2002   CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS ldrg     CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;

USE fentadex;

-- ---------------------------------------------------------------------------------------------
-- it: admission, one row per chart and admission date
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS it (
  it_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  it_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  it_ibymd          VARCHAR(8)   NOT NULL DEFAULT '',
  it_ibtime         VARCHAR(6)   NOT NULL DEFAULT '',
  it_saup           VARCHAR(10)  NOT NULL DEFAULT '',
  it_fymd           VARCHAR(14)  NOT NULL DEFAULT '',
  it_jinchal        VARCHAR(10)  NOT NULL DEFAULT '',
  it_chojae         VARCHAR(10)  NOT NULL DEFAULT '',
  it_gubun          VARCHAR(10)  NOT NULL DEFAULT '',
  it_suname         VARCHAR(50)  NOT NULL DEFAULT '',
  it_jumin          VARCHAR(100) NOT NULL DEFAULT '',
  it_teymd          VARCHAR(8)   NOT NULL DEFAULT '',
  it_tetime         VARCHAR(6)   NOT NULL DEFAULT '',
  it_bscode         VARCHAR(20)  NOT NULL DEFAULT '',
  it_chamoney       VARCHAR(20)  NOT NULL DEFAULT '',
  it_sikdae         VARCHAR(20)  NOT NULL DEFAULT '',
  it_doload         VARCHAR(20)  NOT NULL DEFAULT '',
  it_ibload         VARCHAR(20)  NOT NULL DEFAULT '',
  it_chamgo         VARCHAR(200) NOT NULL DEFAULT '',
  it_gongsang       VARCHAR(20)  NOT NULL DEFAULT '',
  it_gongje         VARCHAR(20)  NOT NULL DEFAULT '',
  it_drgcode        VARCHAR(20)  NOT NULL DEFAULT '',
  it_tedaegi        VARCHAR(10)  NOT NULL DEFAULT '',
  it_username       VARCHAR(30)  NOT NULL DEFAULT '',
  it_etc1           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc4           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc5           VARCHAR(100) NOT NULL DEFAULT '',
  it_ing            VARCHAR(10)  NOT NULL DEFAULT '',
  it_np             VARCHAR(10)  NOT NULL DEFAULT '',
  it_group          VARCHAR(20)  NOT NULL DEFAULT '',
  it_sanggubun      VARCHAR(10)  NOT NULL DEFAULT '',
  it_sangkumak      DOUBLE       NOT NULL DEFAULT 0,
  it_etc6           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc7           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc8           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc9           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc10          VARCHAR(100) NOT NULL DEFAULT '',
  it_dc             VARCHAR(2)   NOT NULL DEFAULT '0',
  it_indate         VARCHAR(14)  NOT NULL DEFAULT '',
  it_update         VARCHAR(14)  NOT NULL DEFAULT '',
  it_dcdate         VARCHAR(14)  NOT NULL DEFAULT '',
  it_upuser         VARCHAR(30)  NOT NULL DEFAULT '',
  it_dcuser         VARCHAR(30)  NOT NULL DEFAULT '',
  it_insign         VARCHAR(30)  NULL DEFAULT NULL,
  it_upsign         VARCHAR(30)  NULL DEFAULT NULL,
  it_dcsign         VARCHAR(30)  NULL DEFAULT NULL,
  it_incert         VARCHAR(100) NOT NULL DEFAULT '',
  it_upcert         VARCHAR(100) NOT NULL DEFAULT '',
  it_dccert         VARCHAR(100) NOT NULL DEFAULT '',
  it_etc11          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc12          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc13          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc14          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc15          VARCHAR(100) NOT NULL DEFAULT '',
  it_enctype        VARCHAR(10)  NOT NULL DEFAULT '',
  it_birthday       VARCHAR(8)   NOT NULL DEFAULT '',
  it_sex            VARCHAR(10)  NOT NULL DEFAULT '',
  it_highrisk       VARCHAR(10)  NOT NULL DEFAULT '',
  it_etc16          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc17          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc18          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc19          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc20          VARCHAR(100) NOT NULL DEFAULT '',
  it_guardianname   VARCHAR(50)  NOT NULL DEFAULT '',
  it_guardiantel    VARCHAR(30)  NOT NULL DEFAULT '',
  it_guardianname2  VARCHAR(50)  NOT NULL DEFAULT '',
  it_guardiantel2   VARCHAR(30)  NOT NULL DEFAULT '',
  PRIMARY KEY (it_auto),
  KEY ix_it_chart (it_chart, it_ibymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 ROW_FORMAT=DYNAMIC;

-- itlog: admission history (itLogTableInsert, ItData.LogSave)
CREATE TABLE IF NOT EXISTS itlog (
  it_logauto        BIGINT       NOT NULL AUTO_INCREMENT,
  it_date           VARCHAR(14)  NOT NULL DEFAULT '',
  it_computer       VARCHAR(50)  NOT NULL DEFAULT '',
  it_auto           BIGINT       NOT NULL DEFAULT 0,
  it_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  it_ibymd          VARCHAR(8)   NOT NULL DEFAULT '',
  it_ibtime         VARCHAR(6)   NOT NULL DEFAULT '',
  it_saup           VARCHAR(10)  NOT NULL DEFAULT '',
  it_fymd           VARCHAR(14)  NOT NULL DEFAULT '',
  it_jinchal        VARCHAR(10)  NOT NULL DEFAULT '',
  it_chojae         VARCHAR(10)  NOT NULL DEFAULT '',
  it_gubun          VARCHAR(10)  NOT NULL DEFAULT '',
  it_suname         VARCHAR(50)  NOT NULL DEFAULT '',
  it_jumin          VARCHAR(100) NOT NULL DEFAULT '',
  it_teymd          VARCHAR(8)   NOT NULL DEFAULT '',
  it_tetime         VARCHAR(6)   NOT NULL DEFAULT '',
  it_bscode         VARCHAR(20)  NOT NULL DEFAULT '',
  it_chamoney       VARCHAR(20)  NOT NULL DEFAULT '',
  it_sikdae         VARCHAR(20)  NOT NULL DEFAULT '',
  it_doload         VARCHAR(20)  NOT NULL DEFAULT '',
  it_ibload         VARCHAR(20)  NOT NULL DEFAULT '',
  it_chamgo         VARCHAR(200) NOT NULL DEFAULT '',
  it_gongsang       VARCHAR(20)  NOT NULL DEFAULT '',
  it_gongje         VARCHAR(20)  NOT NULL DEFAULT '',
  it_drgcode        VARCHAR(20)  NOT NULL DEFAULT '',
  it_tedaegi        VARCHAR(10)  NOT NULL DEFAULT '',
  it_username       VARCHAR(30)  NOT NULL DEFAULT '',
  it_etc1           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc4           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc5           VARCHAR(100) NOT NULL DEFAULT '',
  it_ing            VARCHAR(10)  NOT NULL DEFAULT '',
  it_np             VARCHAR(10)  NOT NULL DEFAULT '',
  it_group          VARCHAR(20)  NOT NULL DEFAULT '',
  it_sanggubun      VARCHAR(10)  NOT NULL DEFAULT '',
  it_sangkumak      DOUBLE       NOT NULL DEFAULT 0,
  it_etc6           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc7           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc8           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc9           VARCHAR(100) NOT NULL DEFAULT '',
  it_etc10          VARCHAR(100) NOT NULL DEFAULT '',
  it_dc             VARCHAR(2)   NOT NULL DEFAULT '0',
  it_indate         VARCHAR(14)  NOT NULL DEFAULT '',
  it_update         VARCHAR(14)  NOT NULL DEFAULT '',
  it_dcdate         VARCHAR(14)  NOT NULL DEFAULT '',
  it_upuser         VARCHAR(30)  NOT NULL DEFAULT '',
  it_dcuser         VARCHAR(30)  NOT NULL DEFAULT '',
  it_insign         VARCHAR(30)  NULL DEFAULT NULL,
  it_upsign         VARCHAR(30)  NULL DEFAULT NULL,
  it_dcsign         VARCHAR(30)  NULL DEFAULT NULL,
  it_incert         VARCHAR(100) NOT NULL DEFAULT '',
  it_upcert         VARCHAR(100) NOT NULL DEFAULT '',
  it_dccert         VARCHAR(100) NOT NULL DEFAULT '',
  it_etc11          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc12          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc13          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc14          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc15          VARCHAR(100) NOT NULL DEFAULT '',
  it_enctype        VARCHAR(10)  NOT NULL DEFAULT '',
  it_birthday       VARCHAR(8)   NOT NULL DEFAULT '',
  it_sex            VARCHAR(10)  NOT NULL DEFAULT '',
  it_highrisk       VARCHAR(10)  NOT NULL DEFAULT '',
  it_etc16          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc17          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc18          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc19          VARCHAR(100) NOT NULL DEFAULT '',
  it_etc20          VARCHAR(100) NOT NULL DEFAULT '',
  it_guardianname   VARCHAR(50)  NOT NULL DEFAULT '',
  it_guardiantel    VARCHAR(30)  NOT NULL DEFAULT '',
  it_guardianname2  VARCHAR(50)  NOT NULL DEFAULT '',
  it_guardiantel2   VARCHAR(30)  NOT NULL DEFAULT '',
  PRIMARY KEY (it_logauto),
  KEY ix_itlog_auto (it_auto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 ROW_FORMAT=DYNAMIC;

-- ---------------------------------------------------------------------------------------------
-- ich: insurance/billing periods of an admission
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS ich (
  ch_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  ch_itauto         BIGINT       NOT NULL DEFAULT 0,
  ch_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  ch_ibymd          VARCHAR(8)   NOT NULL DEFAULT '',
  ch_saup           VARCHAR(10)  NOT NULL DEFAULT '',
  ch_yuhyung        VARCHAR(10)  NOT NULL DEFAULT '',
  ch_startymd       VARCHAR(8)   NOT NULL DEFAULT '',
  ch_endymd         VARCHAR(8)   NOT NULL DEFAULT '',
  ch_jabo           VARCHAR(10)  NOT NULL DEFAULT '',
  ch_kwamok         VARCHAR(10)  NOT NULL DEFAULT '',
  ch_gubun          VARCHAR(10)  NOT NULL DEFAULT '',
  ch_toyakilsu      DOUBLE       NOT NULL DEFAULT 0,
  ch_tetime         VARCHAR(6)   NOT NULL DEFAULT '',
  ch_simchk         VARCHAR(10)  NOT NULL DEFAULT '',
  ch_etc1           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  ch_sang           VARCHAR(100) NOT NULL DEFAULT '',
  ch_bonkumak       DOUBLE       NOT NULL DEFAULT 0,
  ch_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc4           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc5           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc6           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc7           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc8           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc9           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc10          VARCHAR(100) NOT NULL DEFAULT '',
  ch_dc             VARCHAR(2)   NOT NULL DEFAULT '0',
  ch_indate         VARCHAR(14)  NOT NULL DEFAULT '',
  ch_update         VARCHAR(14)  NOT NULL DEFAULT '',
  ch_dcdate         VARCHAR(14)  NOT NULL DEFAULT '',
  ch_inuser         VARCHAR(30)  NOT NULL DEFAULT '',
  ch_upuser         VARCHAR(30)  NOT NULL DEFAULT '',
  ch_dcuser         VARCHAR(30)  NOT NULL DEFAULT '',
  ch_insign         VARCHAR(30)  NULL DEFAULT NULL,
  ch_upsign         VARCHAR(30)  NULL DEFAULT NULL,
  ch_dcsign         VARCHAR(30)  NULL DEFAULT NULL,
  ch_incert         VARCHAR(100) NOT NULL DEFAULT '',
  ch_upcert         VARCHAR(100) NOT NULL DEFAULT '',
  ch_dccert         VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc11          VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc12          VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc13          VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc14          VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc15          VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (ch_auto),
  KEY ix_ich_chart (ch_chart, ch_ibymd, ch_startymd),
  KEY ix_ich_itauto (ch_itauto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 ROW_FORMAT=DYNAMIC;

-- ichlog: billing-period history (chLogTableInsert)
CREATE TABLE IF NOT EXISTS ichlog (
  ch_logauto        BIGINT       NOT NULL AUTO_INCREMENT,
  ch_date           VARCHAR(14)  NOT NULL DEFAULT '',
  ch_computer       VARCHAR(50)  NOT NULL DEFAULT '',
  ch_auto           BIGINT       NOT NULL DEFAULT 0,
  ch_itauto         BIGINT       NOT NULL DEFAULT 0,
  ch_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  ch_ibymd          VARCHAR(8)   NOT NULL DEFAULT '',
  ch_saup           VARCHAR(10)  NOT NULL DEFAULT '',
  ch_yuhyung        VARCHAR(10)  NOT NULL DEFAULT '',
  ch_startymd       VARCHAR(8)   NOT NULL DEFAULT '',
  ch_endymd         VARCHAR(8)   NOT NULL DEFAULT '',
  ch_jabo           VARCHAR(10)  NOT NULL DEFAULT '',
  ch_kwamok         VARCHAR(10)  NOT NULL DEFAULT '',
  ch_gubun          VARCHAR(10)  NOT NULL DEFAULT '',
  ch_toyakilsu      DOUBLE       NOT NULL DEFAULT 0,
  ch_tetime         VARCHAR(6)   NOT NULL DEFAULT '',
  ch_simchk         VARCHAR(10)  NOT NULL DEFAULT '',
  ch_etc1           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  ch_sang           VARCHAR(100) NOT NULL DEFAULT '',
  ch_bonkumak       DOUBLE       NOT NULL DEFAULT 0,
  ch_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc4           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc5           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc6           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc7           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc8           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc9           VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc10          VARCHAR(100) NOT NULL DEFAULT '',
  ch_dc             VARCHAR(2)   NOT NULL DEFAULT '0',
  ch_indate         VARCHAR(14)  NOT NULL DEFAULT '',
  ch_update         VARCHAR(14)  NOT NULL DEFAULT '',
  ch_dcdate         VARCHAR(14)  NOT NULL DEFAULT '',
  ch_inuser         VARCHAR(30)  NOT NULL DEFAULT '',
  ch_upuser         VARCHAR(30)  NOT NULL DEFAULT '',
  ch_dcuser         VARCHAR(30)  NOT NULL DEFAULT '',
  ch_insign         VARCHAR(30)  NULL DEFAULT NULL,
  ch_upsign         VARCHAR(30)  NULL DEFAULT NULL,
  ch_dcsign         VARCHAR(30)  NULL DEFAULT NULL,
  ch_incert         VARCHAR(100) NOT NULL DEFAULT '',
  ch_upcert         VARCHAR(100) NOT NULL DEFAULT '',
  ch_dccert         VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc11          VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc12          VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc13          VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc14          VARCHAR(100) NOT NULL DEFAULT '',
  ch_etc15          VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (ch_logauto),
  KEY ix_ichlog_auto (ch_auto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 ROW_FORMAT=DYNAMIC;

-- ---------------------------------------------------------------------------------------------
-- bsh: doctor/bed change history and transfer notes
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS bsh (
  bsh_auto          BIGINT       NOT NULL AUTO_INCREMENT,
  bsh_itauto        BIGINT       NOT NULL DEFAULT 0,
  bsh_chart         VARCHAR(20)  NOT NULL DEFAULT '',
  bsh_ibymd         VARCHAR(8)   NOT NULL DEFAULT '',
  bsh_ymd           VARCHAR(8)   NOT NULL DEFAULT '',
  bsh_bscode        VARCHAR(20)  NOT NULL DEFAULT '',
  bsh_etc1          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc2          VARCHAR(500) NOT NULL DEFAULT '',
  bsh_etc3          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_jinchal       VARCHAR(10)  NOT NULL DEFAULT '',
  bsh_time          VARCHAR(6)   NOT NULL DEFAULT '',
  bsh_sayu          VARCHAR(500) NOT NULL DEFAULT '',
  bsh_dc            VARCHAR(2)   NOT NULL DEFAULT '0',
  bsh_indate        VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_update        VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_dcdate        VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_inuser        VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_upuser        VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_dcuser        VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_insign        VARCHAR(30)  NULL DEFAULT NULL,
  bsh_upsign        VARCHAR(30)  NULL DEFAULT NULL,
  bsh_dcsign        VARCHAR(30)  NULL DEFAULT NULL,
  bsh_incert        VARCHAR(100) NOT NULL DEFAULT '',
  bsh_upcert        VARCHAR(100) NOT NULL DEFAULT '',
  bsh_dccert        VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc4          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc5          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_gubun         VARCHAR(10)  NOT NULL DEFAULT '',
  bsh_fromjinchal   VARCHAR(10)  NOT NULL DEFAULT '',
  bsh_frombscode    VARCHAR(20)  NOT NULL DEFAULT '',
  bsh_status        VARCHAR(10)  NOT NULL DEFAULT '',
  bsh_request       TEXT         NOT NULL DEFAULT '',
  bsh_reply         TEXT         NOT NULL DEFAULT '',
  bsh_reqdate       VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_repdate       VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_requser       VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_repuser       VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_reqsign       VARCHAR(30)  NULL DEFAULT NULL,
  bsh_repsign       VARCHAR(30)  NULL DEFAULT NULL,
  bsh_reqcert       VARCHAR(100) NOT NULL DEFAULT '',
  bsh_repcert       VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc6          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc7          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc8          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc9          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc10         VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (bsh_auto),
  KEY ix_bsh_chart (bsh_chart, bsh_ibymd, bsh_ymd),
  KEY ix_bsh_itauto (bsh_itauto, bsh_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 ROW_FORMAT=DYNAMIC;

-- bshlog: change history log (bshLogTableInsert; UPDATE on transfer delete)
CREATE TABLE IF NOT EXISTS bshlog (
  bsh_logauto       BIGINT       NOT NULL AUTO_INCREMENT,
  bsh_date          VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_computer      VARCHAR(50)  NOT NULL DEFAULT '',
  bsh_auto          BIGINT       NOT NULL DEFAULT 0,
  bsh_itauto        BIGINT       NOT NULL DEFAULT 0,
  bsh_chart         VARCHAR(20)  NOT NULL DEFAULT '',
  bsh_ibymd         VARCHAR(8)   NOT NULL DEFAULT '',
  bsh_ymd           VARCHAR(8)   NOT NULL DEFAULT '',
  bsh_bscode        VARCHAR(20)  NOT NULL DEFAULT '',
  bsh_etc1          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc2          VARCHAR(500) NOT NULL DEFAULT '',
  bsh_etc3          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_jinchal       VARCHAR(10)  NOT NULL DEFAULT '',
  bsh_time          VARCHAR(6)   NOT NULL DEFAULT '',
  bsh_sayu          VARCHAR(500) NOT NULL DEFAULT '',
  bsh_dc            VARCHAR(2)   NOT NULL DEFAULT '0',
  bsh_indate        VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_update        VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_dcdate        VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_inuser        VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_upuser        VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_dcuser        VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_insign        VARCHAR(30)  NULL DEFAULT NULL,
  bsh_upsign        VARCHAR(30)  NULL DEFAULT NULL,
  bsh_dcsign        VARCHAR(30)  NULL DEFAULT NULL,
  bsh_incert        VARCHAR(100) NOT NULL DEFAULT '',
  bsh_upcert        VARCHAR(100) NOT NULL DEFAULT '',
  bsh_dccert        VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc4          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc5          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_gubun         VARCHAR(10)  NOT NULL DEFAULT '',
  bsh_fromjinchal   VARCHAR(10)  NOT NULL DEFAULT '',
  bsh_frombscode    VARCHAR(20)  NOT NULL DEFAULT '',
  bsh_status        VARCHAR(10)  NOT NULL DEFAULT '',
  bsh_request       TEXT         NOT NULL DEFAULT '',
  bsh_reply         TEXT         NOT NULL DEFAULT '',
  bsh_reqdate       VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_repdate       VARCHAR(14)  NOT NULL DEFAULT '',
  bsh_requser       VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_repuser       VARCHAR(30)  NOT NULL DEFAULT '',
  bsh_reqsign       VARCHAR(30)  NULL DEFAULT NULL,
  bsh_repsign       VARCHAR(30)  NULL DEFAULT NULL,
  bsh_reqcert       VARCHAR(100) NOT NULL DEFAULT '',
  bsh_repcert       VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc6          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc7          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc8          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc9          VARCHAR(100) NOT NULL DEFAULT '',
  bsh_etc10         VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (bsh_logauto),
  KEY ix_bshlog_auto (bsh_auto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 ROW_FORMAT=DYNAMIC;

-- ---------------------------------------------------------------------------------------------
-- stayoverlist: outings (sol_index '0') and overnight leaves ('1')
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS stayoverlist (
  sol_auto          BIGINT       NOT NULL AUTO_INCREMENT,
  sol_itauto        BIGINT       NOT NULL DEFAULT 0,
  sol_index         VARCHAR(2)   NOT NULL DEFAULT '',
  sol_check         VARCHAR(2)   NOT NULL DEFAULT '0',
  sol_saup          VARCHAR(10)  NOT NULL DEFAULT '',
  sol_chart         VARCHAR(20)  NOT NULL DEFAULT '',
  sol_ibymd         VARCHAR(8)   NOT NULL DEFAULT '',
  sol_symd          VARCHAR(8)   NOT NULL DEFAULT '',
  sol_stime         VARCHAR(6)   NOT NULL DEFAULT '',
  sol_eymd          VARCHAR(8)   NOT NULL DEFAULT '',
  sol_etime         VARCHAR(6)   NOT NULL DEFAULT '',
  sol_rymd          VARCHAR(8)   NOT NULL DEFAULT '',
  sol_rtime         VARCHAR(6)   NOT NULL DEFAULT '',
  sol_suname        VARCHAR(50)  NOT NULL DEFAULT '',
  sol_sex           VARCHAR(10)  NOT NULL DEFAULT '',
  sol_age           VARCHAR(10)  NOT NULL DEFAULT '',
  sol_bscode        VARCHAR(20)  NOT NULL DEFAULT '',
  sol_guardianname  VARCHAR(50)  NOT NULL DEFAULT '',
  sol_relation      VARCHAR(30)  NOT NULL DEFAULT '',
  sol_tel           VARCHAR(30)  NOT NULL DEFAULT '',
  sol_hptel         VARCHAR(30)  NOT NULL DEFAULT '',
  sol_patsign       LONGBLOB     NULL DEFAULT NULL,
  sol_guardsign     LONGBLOB     NULL DEFAULT NULL,
  sol_reason        TEXT         NOT NULL DEFAULT '',
  sol_doctor        VARCHAR(50)  NOT NULL DEFAULT '',
  sol_nurse         VARCHAR(50)  NOT NULL DEFAULT '',
  sol_damdang       VARCHAR(50)  NOT NULL DEFAULT '',
  sol_doctorsign    LONGBLOB     NULL DEFAULT NULL,
  sol_nursesign     LONGBLOB     NULL DEFAULT NULL,
  sol_damdangsign   LONGBLOB     NULL DEFAULT NULL,
  sol_dc            VARCHAR(2)   NOT NULL DEFAULT '0',
  sol_indate        VARCHAR(14)  NOT NULL DEFAULT '',
  sol_update        VARCHAR(14)  NOT NULL DEFAULT '',
  sol_dcdate        VARCHAR(14)  NOT NULL DEFAULT '',
  sol_inuser        VARCHAR(30)  NOT NULL DEFAULT '',
  sol_upuser        VARCHAR(30)  NOT NULL DEFAULT '',
  sol_dcuser        VARCHAR(30)  NOT NULL DEFAULT '',
  sol_insign        VARCHAR(30)  NULL DEFAULT NULL,
  sol_upsign        VARCHAR(30)  NULL DEFAULT NULL,
  sol_dcsign        VARCHAR(30)  NULL DEFAULT NULL,
  sol_incert        VARCHAR(100) NOT NULL DEFAULT '',
  sol_upcert        VARCHAR(100) NOT NULL DEFAULT '',
  sol_dccert        VARCHAR(100) NOT NULL DEFAULT '',
  sol_etc1          VARCHAR(100) NOT NULL DEFAULT '',
  sol_etc2          VARCHAR(100) NOT NULL DEFAULT '',
  sol_etc3          VARCHAR(100) NOT NULL DEFAULT '',
  sol_etc4          VARCHAR(100) NOT NULL DEFAULT '',
  sol_etc5          VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (sol_auto),
  KEY ix_sol_chart (sol_chart, sol_ibymd, sol_symd),
  KEY ix_sol_symd (sol_symd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 ROW_FORMAT=DYNAMIC;

-- ---------------------------------------------------------------------------------------------
-- jsd: discharge state rows (jsd_gubun '2'; jsd_chk '11' ward, '12' review, '13' completed).
-- The code names no key; jsd_auto is an extra surrogate key ("REPLACE jsd SET" then inserts).
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS jsd (
  jsd_auto          BIGINT       NOT NULL AUTO_INCREMENT,
  jsd_saup          VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_ymd           VARCHAR(8)   NOT NULL DEFAULT '',
  jsd_gubun         VARCHAR(2)   NOT NULL DEFAULT '',
  jsd_chk           VARCHAR(2)   NOT NULL DEFAULT '',
  jsd_time          VARCHAR(6)   NOT NULL DEFAULT '',
  jsd_chart         VARCHAR(20)  NOT NULL DEFAULT '',
  jsd_yuhyung       VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_jongbl        VARCHAR(20)  NOT NULL DEFAULT '',
  jsd_jinchal       VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_suname        VARCHAR(50)  NOT NULL DEFAULT '',
  jsd_jumin         VARCHAR(100) NOT NULL DEFAULT '',
  jsd_sex           VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_nai           VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_kwamok        VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_etc1          VARCHAR(100) NOT NULL DEFAULT '',
  jsd_etc2          VARCHAR(100) NOT NULL DEFAULT '',
  jsd_etc3          VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (jsd_auto),
  KEY ix_jsd_chart (jsd_chart, jsd_ymd),
  KEY ix_jsd_ymd (jsd_ymd, jsd_gubun, jsd_chk)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- jsdlog: log of jsd rows written by clsJsdLog.Save(kind 'A'/'U'/'D', user, program, where):
-- log columns, then every jsd column in jsd's order, e.g.
--   INSERT INTO jsdlog SELECT NULL, 'U', 'admin', 'fentaDex', DATE_FORMAT(now(),'%Y%m%d%H%i%s'),
--                             'NS-101', jsd.* FROM jsd WHERE jsd_chart = '10001' ...
CREATE TABLE IF NOT EXISTS jsdlog (
  jsdlog_auto       BIGINT       NOT NULL AUTO_INCREMENT,
  jsdlog_kind       VARCHAR(2)   NOT NULL DEFAULT '',
  jsdlog_user       VARCHAR(30)  NOT NULL DEFAULT '',
  jsdlog_program    VARCHAR(50)  NOT NULL DEFAULT '',
  jsdlog_date       VARCHAR(14)  NOT NULL DEFAULT '',
  jsdlog_computer   VARCHAR(50)  NOT NULL DEFAULT '',
  jsd_auto          BIGINT       NOT NULL DEFAULT 0,
  jsd_saup          VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_ymd           VARCHAR(8)   NOT NULL DEFAULT '',
  jsd_gubun         VARCHAR(2)   NOT NULL DEFAULT '',
  jsd_chk           VARCHAR(2)   NOT NULL DEFAULT '',
  jsd_time          VARCHAR(6)   NOT NULL DEFAULT '',
  jsd_chart         VARCHAR(20)  NOT NULL DEFAULT '',
  jsd_yuhyung       VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_jongbl        VARCHAR(20)  NOT NULL DEFAULT '',
  jsd_jinchal       VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_suname        VARCHAR(50)  NOT NULL DEFAULT '',
  jsd_jumin         VARCHAR(100) NOT NULL DEFAULT '',
  jsd_sex           VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_nai           VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_kwamok        VARCHAR(10)  NOT NULL DEFAULT '',
  jsd_etc1          VARCHAR(100) NOT NULL DEFAULT '',
  jsd_etc2          VARCHAR(100) NOT NULL DEFAULT '',
  jsd_etc3          VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (jsdlog_auto),
  KEY ix_jsdlog_chart (jsd_chart, jsd_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------------------------
-- addorder: notices to another department ('30' transfer request, '31' transfer cancelled/change)
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS addorder (
  ad_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  ad_index          VARCHAR(10)  NOT NULL DEFAULT '',
  ad_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  ad_ymd            VARCHAR(8)   NOT NULL DEFAULT '',
  ad_bscode         VARCHAR(20)  NOT NULL DEFAULT '',
  ad_jinchal        VARCHAR(10)  NOT NULL DEFAULT '',
  ad_chk            VARCHAR(2)   NOT NULL DEFAULT '',
  ad_time           VARCHAR(6)   NOT NULL DEFAULT '',
  ad_suname         VARCHAR(50)  NOT NULL DEFAULT '',
  ad_username       VARCHAR(30)  NOT NULL DEFAULT '',
  ad_message        TEXT         NOT NULL DEFAULT '',
  ad_dc             VARCHAR(2)   NOT NULL DEFAULT '0',
  ad_indate         VARCHAR(14)  NOT NULL DEFAULT '',
  ad_dcdate         VARCHAR(14)  NOT NULL DEFAULT '',
  ad_dcuser         VARCHAR(30)  NOT NULL DEFAULT '',
  ad_etc1           TEXT         NOT NULL DEFAULT '',
  ad_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  ad_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  ad_etc4           VARCHAR(100) NOT NULL DEFAULT '',
  ad_etc5           VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (ad_auto),
  KEY ix_addorder_chart (ad_chart, ad_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------------------------
-- Reference tables
-- ---------------------------------------------------------------------------------------------

-- doctor: offices/doctors per validity period (in force on d: jungji = '' AND ymd <= d, or
-- jungji <> '' AND ymd <= d AND jungji >= d); kwamok >= '80' = Korean medicine
CREATE TABLE IF NOT EXISTS doctor (
  doctor_code       VARCHAR(10)  NOT NULL DEFAULT '',
  doctor_ymd        VARCHAR(8)   NOT NULL DEFAULT '',
  doctor_jungji     VARCHAR(8)   NOT NULL DEFAULT '',
  doctor_myung      VARCHAR(50)  NOT NULL DEFAULT '',
  doctor_name       VARCHAR(50)  NOT NULL DEFAULT '',
  doctor_kwamok     VARCHAR(10)  NOT NULL DEFAULT '',
  doctor_saup       VARCHAR(10)  NOT NULL DEFAULT '',
  doctor_meonheo    VARCHAR(20)  NOT NULL DEFAULT '',
  doctor_sign       LONGBLOB     NULL DEFAULT NULL,
  PRIMARY KEY (doctor_code, doctor_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- user: signed-in users (MemberData). user_part '9' = administrator; user_bu '06' doctor,
-- '11' nurse; user_jinchal = office code (doctor) or station code (nurse); user_jungji = stop
-- date, compared user_jungji > today, so active users hold '99991231'.
CREATE TABLE IF NOT EXISTS `user` (
  user_id           VARCHAR(30)  NOT NULL DEFAULT '',
  user_pass         VARCHAR(100) NOT NULL DEFAULT '',
  user_name         VARCHAR(50)  NOT NULL DEFAULT '',
  user_part         VARCHAR(10)  NOT NULL DEFAULT '',
  user_bu           VARCHAR(10)  NOT NULL DEFAULT '',
  user_jinchal      VARCHAR(10)  NOT NULL DEFAULT '',
  user_ymd          VARCHAR(8)   NOT NULL DEFAULT '',
  user_jungji       VARCHAR(8)   NOT NULL DEFAULT '',
  user_sign         LONGBLOB     NULL DEFAULT NULL,
  PRIMARY KEY (user_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- bs: rooms per validity period (bs_symd..bs_eymd inclusive)
CREATE TABLE IF NOT EXISTS bs (
  bs_dong           VARCHAR(10)  NOT NULL DEFAULT '',
  bs_sil            VARCHAR(10)  NOT NULL DEFAULT '',
  bs_symd           VARCHAR(8)   NOT NULL DEFAULT '',
  bs_eymd           VARCHAR(8)   NOT NULL DEFAULT '',
  bs_bed            VARCHAR(10)  NOT NULL DEFAULT '',
  bs_gubun          VARCHAR(10)  NOT NULL DEFAULT '',
  bs_myung          VARCHAR(50)  NOT NULL DEFAULT '',
  bs_etc1           VARCHAR(100) NOT NULL DEFAULT '',
  bs_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  bs_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (bs_dong, bs_sil, bs_symd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- bsbase: stations (bsb_index '1') and wards (bsb_index '2', bsb_ward = first 3 chars of a bed code)
CREATE TABLE IF NOT EXISTS bsbase (
  bsb_index         VARCHAR(2)   NOT NULL DEFAULT '',
  bsb_station       VARCHAR(10)  NOT NULL DEFAULT '',
  bsb_stationname   VARCHAR(50)  NOT NULL DEFAULT '',
  bsb_ward          VARCHAR(10)  NOT NULL DEFAULT '',
  bsb_wardname      VARCHAR(50)  NOT NULL DEFAULT '',
  PRIMARY KEY (bsb_index, bsb_station, bsb_ward)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- kt: code table, kt_code = group (2) + sub-code (2); group '16' departments, '48' groups
CREATE TABLE IF NOT EXISTS kt (
  kt_code           VARCHAR(10)  NOT NULL DEFAULT '',
  kt_myung          VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (kt_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- employee: staff licences (emp_bcode '30' nurse, '31' social worker)
CREATE TABLE IF NOT EXISTS employee (
  emp_code          VARCHAR(20)  NOT NULL DEFAULT '',
  emp_name          VARCHAR(50)  NOT NULL DEFAULT '',
  emp_bcode         VARCHAR(10)  NOT NULL DEFAULT '',
  emp_ymd           VARCHAR(8)   NOT NULL DEFAULT '',
  emp_eymd          VARCHAR(8)   NOT NULL DEFAULT '',
  emp_meonheo       VARCHAR(20)  NOT NULL DEFAULT '',
  PRIMARY KEY (emp_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- so: stock phrases (so_gubun 'C' leave reasons, others for transfer notes)
CREATE TABLE IF NOT EXISTS so (
  so_gubun          VARCHAR(10)  NOT NULL DEFAULT '',
  so_code           VARCHAR(10)  NOT NULL DEFAULT '',
  so_myung          TEXT         NOT NULL DEFAULT '',
  PRIMARY KEY (so_gubun, so_code)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- wj: patient master
CREATE TABLE IF NOT EXISTS wj (
  wj_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  wj_suname         VARCHAR(50)  NOT NULL DEFAULT '',
  wj_jumin          VARCHAR(100) NOT NULL DEFAULT '',
  wj_enctype        VARCHAR(10)  NOT NULL DEFAULT '',
  wj_sex            VARCHAR(10)  NOT NULL DEFAULT '',
  wj_birthday       VARCHAR(8)   NOT NULL DEFAULT '',
  wj_tel            VARCHAR(30)  NOT NULL DEFAULT '',
  wj_hptel          VARCHAR(30)  NOT NULL DEFAULT '',
  wj_address        VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (wj_chart)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- bh: insurance history per chart (newest bh_chymd on or before a date is in force)
CREATE TABLE IF NOT EXISTS bh (
  bh_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  bh_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  bh_yuhyung        VARCHAR(10)  NOT NULL DEFAULT '',
  bh_chymd          VARCHAR(8)   NOT NULL DEFAULT '',
  bh_saupkiho       VARCHAR(20)  NOT NULL DEFAULT '',
  bh_jungno         VARCHAR(30)  NOT NULL DEFAULT '',
  bh_piboname       VARCHAR(50)  NOT NULL DEFAULT '',
  bh_jongbl         VARCHAR(20)  NOT NULL DEFAULT '',
  bh_okymd          VARCHAR(20)  NOT NULL DEFAULT '',
  PRIMARY KEY (bh_auto),
  KEY ix_bh_chart (bh_chart, bh_yuhyung, bh_chymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- computer: workstations (computer_bigo starting '03','04','05' receive leave messages)
CREATE TABLE IF NOT EXISTS computer (
  computer_name     VARCHAR(50)  NOT NULL DEFAULT '',
  computer_bigo     VARCHAR(100) NOT NULL DEFAULT '',
  computer_jinchal  VARCHAR(10)  NOT NULL DEFAULT '',
  PRIMARY KEY (computer_name)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- me: messages between workstations / stations (REPLACE INTO me; MeData.Add)
CREATE TABLE IF NOT EXISTS me (
  me_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  me_ymd            VARCHAR(8)   NOT NULL DEFAULT '',
  me_songsin        VARCHAR(50)  NOT NULL DEFAULT '',
  me_susin          VARCHAR(50)  NOT NULL DEFAULT '',
  me_time           VARCHAR(30)  NOT NULL DEFAULT '',
  me_neyong         TEXT         NOT NULL DEFAULT '',
  me_chk            VARCHAR(2)   NOT NULL DEFAULT '0',
  me_bon            VARCHAR(10)  NOT NULL DEFAULT '',
  me_station        VARCHAR(10)  NOT NULL DEFAULT '',
  me_indate         VARCHAR(14)  NOT NULL DEFAULT '',
  PRIMARY KEY (me_auto),
  KEY ix_me_ymd (me_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------------------------
-- Tables written by the discharge job
-- ---------------------------------------------------------------------------------------------

-- odr: orders (PRN orders closed at ward discharge)
CREATE TABLE IF NOT EXISTS odr (
  or_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  or_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  or_ibymd          VARCHAR(8)   NOT NULL DEFAULT '',
  or_ymd            VARCHAR(8)   NOT NULL DEFAULT '',
  or_eymd           VARCHAR(8)   NOT NULL DEFAULT '',
  or_code           VARCHAR(20)  NOT NULL DEFAULT '',
  or_myung          VARCHAR(200) NOT NULL DEFAULT '',
  or_dc             VARCHAR(2)   NOT NULL DEFAULT '0',
  or_indate         VARCHAR(14)  NOT NULL DEFAULT '',
  or_inuser         VARCHAR(30)  NOT NULL DEFAULT '',
  or_update         VARCHAR(14)  NOT NULL DEFAULT '',
  or_upuser         VARCHAR(30)  NOT NULL DEFAULT '',
  or_etc1           VARCHAR(200) NOT NULL DEFAULT '',
  or_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  or_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (or_auto),
  KEY ix_odr_chart (or_chart, or_ibymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- consult: consultations (con_endymd cut back to the discharge date)
CREATE TABLE IF NOT EXISTS consult (
  con_auto          BIGINT       NOT NULL AUTO_INCREMENT,
  con_chart         VARCHAR(20)  NOT NULL DEFAULT '',
  con_ibymd         VARCHAR(8)   NOT NULL DEFAULT '',
  con_ymd           VARCHAR(8)   NOT NULL DEFAULT '',
  con_endymd        VARCHAR(8)   NOT NULL DEFAULT '',
  con_jinchal       VARCHAR(10)  NOT NULL DEFAULT '',
  con_myung         VARCHAR(200) NOT NULL DEFAULT '',
  con_dc            VARCHAR(2)   NOT NULL DEFAULT '0',
  PRIMARY KEY (con_auto),
  KEY ix_consult_chart (con_chart, con_ibymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- besiklist: meals (breakfast b, lunch l, dinner d: non-empty *_gubun with *_cancel <> '1')
CREATE TABLE IF NOT EXISTS besiklist (
  bl_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  bl_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  bl_ymd            VARCHAR(8)   NOT NULL DEFAULT '',
  bl_b_gubun        VARCHAR(10)  NOT NULL DEFAULT '',
  bl_b_cancel       VARCHAR(2)   NOT NULL DEFAULT '0',
  bl_l_gubun        VARCHAR(10)  NOT NULL DEFAULT '',
  bl_l_cancel       VARCHAR(2)   NOT NULL DEFAULT '0',
  bl_d_gubun        VARCHAR(10)  NOT NULL DEFAULT '',
  bl_d_cancel       VARCHAR(2)   NOT NULL DEFAULT '0',
  PRIMARY KEY (bl_auto),
  KEY ix_besiklist_chart (bl_chart, bl_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- schedule: patient schedules, closed at ward discharge (ptScheduleEnd): sc_end '0' open, '1' closed
CREATE TABLE IF NOT EXISTS schedule (
  sc_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  sc_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  sc_ymd            VARCHAR(8)   NOT NULL DEFAULT '',
  sc_eymd           VARCHAR(8)   NOT NULL DEFAULT '',
  sc_end            VARCHAR(2)   NOT NULL DEFAULT '0',
  sc_myung          VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (sc_auto),
  KEY ix_schedule_chart (sc_chart, sc_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------------------------
-- Templates for tables the code creates (TableCreate / TableExist)
-- ---------------------------------------------------------------------------------------------

-- jinryo: layout of jrYYYYMM in jinryo<saup>; hjinryo: the same for mis<saup> (kwamok >= '80').
-- jr_auto is inserted as 0, which AUTO_INCREMENT turns into a new key.
CREATE TABLE IF NOT EXISTS jinryo (
  jr_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  jr_saup           VARCHAR(10)  NOT NULL DEFAULT '',
  jr_weibgu         VARCHAR(2)   NOT NULL DEFAULT '',
  jr_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  jr_yuhyung        VARCHAR(10)  NOT NULL DEFAULT '',
  jr_jinchal        VARCHAR(10)  NOT NULL DEFAULT '',
  jr_dd             VARCHAR(2)   NOT NULL DEFAULT '',
  jr_ymd            VARCHAR(8)   NOT NULL DEFAULT '',
  jr_chojae         VARCHAR(2)   NOT NULL DEFAULT '',
  jr_yewe           VARCHAR(10)  NOT NULL DEFAULT '',
  jr_time           VARCHAR(6)   NOT NULL DEFAULT '',
  jr_jy             VARCHAR(100) NOT NULL DEFAULT '',
  jr_gongje         VARCHAR(20)  NOT NULL DEFAULT '',
  jr_gongsang       VARCHAR(20)  NOT NULL DEFAULT '',
  jr_toyak          DOUBLE       NOT NULL DEFAULT 0,
  jr_chong          DOUBLE       NOT NULL DEFAULT 0,
  jr_bon            DOUBLE       NOT NULL DEFAULT 0,
  jr_chung          DOUBLE       NOT NULL DEFAULT 0,
  jr_bigupyeo       DOUBLE       NOT NULL DEFAULT 0,
  jr_gyobu          DOUBLE       NOT NULL DEFAULT 0,
  jr_chongto        DOUBLE       NOT NULL DEFAULT 0,
  jr_gigan          DOUBLE       NOT NULL DEFAULT 0,
  jr_chktime        VARCHAR(14)  NOT NULL DEFAULT '',
  jr_username       VARCHAR(30)  NOT NULL DEFAULT '',
  jr_suname         VARCHAR(50)  NOT NULL DEFAULT '',
  jr_jumin          VARCHAR(100) NOT NULL DEFAULT '',
  jr_sex            VARCHAR(10)  NOT NULL DEFAULT '',
  jr_age            DOUBLE       NOT NULL DEFAULT 0,
  jr_saupkiho       VARCHAR(20)  NOT NULL DEFAULT '',
  jr_jungno         VARCHAR(30)  NOT NULL DEFAULT '',
  jr_piboname       VARCHAR(50)  NOT NULL DEFAULT '',
  jr_jongbl         VARCHAR(20)  NOT NULL DEFAULT '',
  jr_kwamok         VARCHAR(10)  NOT NULL DEFAULT '',
  jr_sisulkiho      VARCHAR(20)  NOT NULL DEFAULT '',
  jr_sjhuhyu        VARCHAR(20)  NOT NULL DEFAULT '',
  jr_sjgubun        VARCHAR(20)  NOT NULL DEFAULT '',
  jr_stat           VARCHAR(10)  NOT NULL DEFAULT '',
  jr_simsa          VARCHAR(10)  NOT NULL DEFAULT '',
  jr_gongdong       VARCHAR(20)  NOT NULL DEFAULT '',
  jr_caltext        VARCHAR(500) NOT NULL DEFAULT '',
  jr_etc1           VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc4           VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc5           VARCHAR(100) NOT NULL DEFAULT '',
  jr_dc             VARCHAR(2)   NOT NULL DEFAULT '0',
  jr_vcode          VARCHAR(20)  NOT NULL DEFAULT '',
  jr_np             VARCHAR(10)  NOT NULL DEFAULT '',
  jr_disnumber      VARCHAR(30)  NOT NULL DEFAULT '',
  jr_techongto      DOUBLE       NOT NULL DEFAULT 0,
  jr_indate         VARCHAR(14)  NOT NULL DEFAULT '',
  jr_docdate        VARCHAR(14)  NOT NULL DEFAULT '',
  jr_update         VARCHAR(14)  NOT NULL DEFAULT '',
  jr_dcdate         VARCHAR(14)  NOT NULL DEFAULT '',
  jr_docuser        VARCHAR(30)  NOT NULL DEFAULT '',
  jr_upuser         VARCHAR(30)  NOT NULL DEFAULT '',
  jr_dcuser         VARCHAR(30)  NOT NULL DEFAULT '',
  jr_insign         VARCHAR(30)  NULL DEFAULT NULL,
  jr_docsign        VARCHAR(30)  NULL DEFAULT NULL,
  jr_upsign         VARCHAR(30)  NULL DEFAULT NULL,
  jr_dcsign         VARCHAR(30)  NULL DEFAULT NULL,
  jr_incert         VARCHAR(100) NOT NULL DEFAULT '',
  jr_doccert        VARCHAR(100) NOT NULL DEFAULT '',
  jr_upcert         VARCHAR(100) NOT NULL DEFAULT '',
  jr_dccert         VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc6           VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc7           VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc8           VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc9           VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc10          VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc11          VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc12          VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc13          VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc14          VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc15          VARCHAR(100) NOT NULL DEFAULT '',
  jr_enctype        VARCHAR(10)  NOT NULL DEFAULT '',
  PRIMARY KEY (jr_auto),
  KEY ix_jr_chart (jr_chart, jr_ymd),
  KEY ix_jr_saup (jr_saup, jr_weibgu, jr_chart, jr_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4 ROW_FORMAT=DYNAMIC;

CREATE TABLE IF NOT EXISTS hjinryo LIKE jinryo;

-- history: layout of the per-chart-range d######## / hd######## detail tables
CREATE TABLE IF NOT EXISTS history (
  dd_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  dd_saup           VARCHAR(10)  NOT NULL DEFAULT '',
  dd_weibgu         VARCHAR(2)   NOT NULL DEFAULT '',
  dd_chart          VARCHAR(20)  NOT NULL DEFAULT '',
  dd_yuhyung        VARCHAR(10)  NOT NULL DEFAULT '',
  dd_jinchal        VARCHAR(10)  NOT NULL DEFAULT '',
  dd_ymd            VARCHAR(8)   NOT NULL DEFAULT '',
  dd_dup            INT          NOT NULL DEFAULT 0,
  dd_chojae         VARCHAR(2)   NOT NULL DEFAULT '',
  dd_gubun          VARCHAR(10)  NOT NULL DEFAULT '',
  dd_code           VARCHAR(20)  NOT NULL DEFAULT '',
  dd_myung          VARCHAR(200) NOT NULL DEFAULT '',
  dd_ilto           VARCHAR(20)  NOT NULL DEFAULT '',
  dd_haesu          VARCHAR(20)  NOT NULL DEFAULT '',
  dd_chongto        VARCHAR(20)  NOT NULL DEFAULT '',
  dd_yongbup        VARCHAR(100) NOT NULL DEFAULT '',
  dd_gupyeo         VARCHAR(10)  NOT NULL DEFAULT '',
  dd_yewe           VARCHAR(10)  NOT NULL DEFAULT '',
  dd_gyobu          VARCHAR(20)  NOT NULL DEFAULT '',
  dd_username       VARCHAR(30)  NOT NULL DEFAULT '',
  PRIMARY KEY (dd_auto),
  KEY ix_dd_chart (dd_saup, dd_weibgu, dd_chart, dd_ymd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- emrsign: layout of emrsignYYYY (signature images; key handed back = yyyyMM + 10-digit es_auto)
CREATE TABLE IF NOT EXISTS emrsign (
  es_auto           BIGINT       NOT NULL AUTO_INCREMENT,
  es_date           VARCHAR(14)  NOT NULL DEFAULT '',
  es_program        VARCHAR(50)  NOT NULL DEFAULT '',
  es_user           VARCHAR(30)  NOT NULL DEFAULT '',
  es_computer       VARCHAR(50)  NOT NULL DEFAULT '',
  es_usernmae       VARCHAR(50)  NOT NULL DEFAULT '',
  es_sign           LONGBLOB     NULL DEFAULT NULL,
  es_cert           TEXT         NOT NULL DEFAULT '',
  es_etc1           VARCHAR(100) NOT NULL DEFAULT '',
  es_etc2           VARCHAR(100) NOT NULL DEFAULT '',
  es_etc3           VARCHAR(100) NOT NULL DEFAULT '',
  es_etc4           VARCHAR(100) NOT NULL DEFAULT '',
  es_etc5           VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (es_auto)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------------------------
-- cs2002.jsd: same layout as fentadex.jsd (DpQuery in frmDischarge)
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS cs2002.jsd LIKE fentadex.jsd;

-- ---------------------------------------------------------------------------------------------
-- ldrg.silver_patient_info (updated when WSREC.Setup247 = 'S' and the change date < 20191101)
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS ldrg.silver_patient_info (
  chartno           VARCHAR(20)  NOT NULL DEFAULT '',
  indat             VARCHAR(14)  NOT NULL DEFAULT '',
  ward              VARCHAR(10)  NOT NULL DEFAULT '',
  room              VARCHAR(10)  NOT NULL DEFAULT '',
  PRIMARY KEY (chartno, indat)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
