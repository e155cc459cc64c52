-- Development schema of the clinic database: only what src/ reads or writes. Loaded by db/start; safe to load again.
CREATE DATABASE IF NOT EXISTS cs2002 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS cs2002log CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS test CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS support CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS emr CHARACTER SET utf8mb4;

USE cs2002;
-- REPLACE INTO ys/hys/yj replaces on ys_code, REPLACE INTO jk/hjk on (jk_code, jk_ymd). hys/hjk are copies of ys/jk.
CREATE TABLE IF NOT EXISTS ys (ys_code VARCHAR(20) NOT NULL PRIMARY KEY, ys_hmcode VARCHAR(20), ys_yakgu VARCHAR(10), ys_sutakgu VARCHAR(10), ys_yoyangno VARCHAR(20),
  ys_bunryu VARCHAR(10), ys_danwi VARCHAR(20), ys_dcode VARCHAR(20), ys_haesu VARCHAR(20), ys_ilto VARCHAR(20), ys_day VARCHAR(20), ys_bucode VARCHAR(20), ys_skcode VARCHAR(20),
  ys_jungji VARCHAR(10), ys_yewe VARCHAR(10), ys_gmcode VARCHAR(20), ys_amp VARCHAR(20), ys_daycheck VARCHAR(10), ys_haesucheck VARCHAR(10), ys_yongbup VARCHAR(255),
  ys_jobang VARCHAR(255), ys_chamgo VARCHAR(255), ys_sungbun VARCHAR(255), ys_username VARCHAR(20), ys_minwg VARCHAR(20), ys_maxwg VARCHAR(20), ys_addwg VARCHAR(20),
  ys_minilto VARCHAR(20), ys_addilto VARCHAR(20), ys_wechk VARCHAR(10), ys_spcode VARCHAR(20), ys_hchk VARCHAR(10), ys_notldrg VARCHAR(10), ys_bigup VARCHAR(10),
  ys_bohoon VARCHAR(10), ys_jinchal VARCHAR(10), ys_maxilto DECIMAL(12,3) NOT NULL DEFAULT 0, ys_notjumsu VARCHAR(10),
  ys_childilto1 DECIMAL(12,3) NOT NULL DEFAULT 0, ys_childilto2 DECIMAL(12,3) NOT NULL DEFAULT 0, ys_childilto3 DECIMAL(12,3) NOT NULL DEFAULT 0, ys_childilto4 DECIMAL(12,3) NOT NULL DEFAULT 0,
  ys_subchk VARCHAR(10), ys_basis VARCHAR(255), ys_etc1 VARCHAR(255), ys_etc2 VARCHAR(255), ys_etc3 VARCHAR(255), ys_etc4 VARCHAR(255), ys_etc5 VARCHAR(255), ys_etc6 VARCHAR(255));
CREATE TABLE IF NOT EXISTS jk (jk_code VARCHAR(20) NOT NULL, jk_ymd VARCHAR(8) NOT NULL, jk_ycode VARCHAR(20) DEFAULT '', jk_kormyung VARCHAR(255), jk_engmyung VARCHAR(255),
  jk_tejang VARCHAR(10), jk_bogu VARCHAR(10), jk_bogasan VARCHAR(10), jk_jbgu VARCHAR(10), jk_jbgasan VARCHAR(10), jk_sjgu VARCHAR(10), jk_sjgasan VARCHAR(10),
  jk_gHcheck VARCHAR(10), jk_smcheck VARCHAR(10), jk_naicheck VARCHAR(10), jk_xraycheck VARCHAR(10), jk_macheck VARCHAR(10), jk_ycodecheck VARCHAR(10),
  jk_bodanga VARCHAR(30), jk_bokdanga VARCHAR(30), jk_bosdanga VARCHAR(30), jk_jbdanga VARCHAR(30), jk_jbkdanga VARCHAR(30), jk_jbsdanga VARCHAR(30), jk_ildanga VARCHAR(30),
  jk_noincheck VARCHAR(10), jk_extend VARCHAR(10), jk_daeche VARCHAR(20), jk_username VARCHAR(20), jk_addPct VARCHAR(20), jk_minusPct VARCHAR(20), jk_dur VARCHAR(10),
  jk_age VARCHAR(10), jk_agedanwi VARCHAR(10), jk_etc1 VARCHAR(255), jk_etc2 VARCHAR(255), jk_etc3 VARCHAR(255), PRIMARY KEY (jk_code, jk_ymd));
CREATE TABLE IF NOT EXISTS hys LIKE ys;
CREATE TABLE IF NOT EXISTS hjk LIKE jk;
-- otldrg is the column name the code writes.
CREATE TABLE IF NOT EXISTS yj (ys_code VARCHAR(20) NOT NULL PRIMARY KEY, jk_ycode VARCHAR(20), jk_kormyung VARCHAR(255), ys_hcode VARCHAR(10), ys_mcode VARCHAR(10),
  jk_bodanga VARCHAR(30), jk_tejang VARCHAR(10), ys_yewe VARCHAR(10), jk_bogu VARCHAR(10), jk_bogasan VARCHAR(10), jk_ymd VARCHAR(8), ys_jungji VARCHAR(10),
  ys_bunryu VARCHAR(10), ys_yakgu VARCHAR(10), ys_wechk VARCHAR(10), ys_hchk VARCHAR(10), otldrg VARCHAR(10), ys_bigup VARCHAR(10), ys_bohoon VARCHAR(10),
  ys_jinchal VARCHAR(10), ys_notjumsu VARCHAR(10), ys_basis VARCHAR(255), ys_etc1 VARCHAR(255), ys_etc2 VARCHAR(255), ys_etc3 VARCHAR(255), ys_etc4 VARCHAR(255));
CREATE TABLE IF NOT EXISTS yslog (ys_code VARCHAR(20), ys_loggubun VARCHAR(10));

CREATE TABLE IF NOT EXISTS barlist (bar_barno VARCHAR(10), bar_key VARCHAR(60));
CREATE TABLE IF NOT EXISTS blwait (bw_barno VARCHAR(10), bw_key VARCHAR(60));
CREATE TABLE IF NOT EXISTS eqwait (ew_barno VARCHAR(10), ew_key VARCHAR(60));
CREATE TABLE IF NOT EXISTS gd03 (gd_auto INT AUTO_INCREMENT PRIMARY KEY, gd_okchk VARCHAR(10), gd_chk VARCHAR(10), gd_jupchk VARCHAR(10));
CREATE TABLE IF NOT EXISTS kgs (gs_code VARCHAR(20), gs_subcode VARCHAR(20), gs_submyung VARCHAR(100), gs_jungsang VARCHAR(10), gs_malelow VARCHAR(20), gs_malehigh VARCHAR(20),
  gs_femalelow VARCHAR(20), gs_femalehigh VARCHAR(20), gs_childlow VARCHAR(20), gs_childhigh VARCHAR(20), gs_danwi VARCHAR(20), gs_sampletype VARCHAR(20),
  gs_labs VARCHAR(10), gs_bartype VARCHAR(20), gs_statcode VARCHAR(20));

-- wj_lymd = '' finds patients without a last-visit date.
CREATE TABLE IF NOT EXISTS wj (wj_auto INT AUTO_INCREMENT PRIMARY KEY, wj_chart VARCHAR(10), wj_suname VARCHAR(100), wj_jinchal VARCHAR(10), wj_sex VARCHAR(10),
  wj_birthday VARCHAR(8), wj_tel VARCHAR(20), wj_fymd VARCHAR(8), wj_lymd VARCHAR(8) DEFAULT '', wj_etc3 VARCHAR(255), wj_etc6 VARCHAR(255), wj_enctype VARCHAR(10), wj_jumin VARCHAR(64));
-- INSERT ... ON DUPLICATE KEY UPDATE updates the row of the same (bh_chart, bh_chymd).
CREATE TABLE IF NOT EXISTS bh (bh_auto INT AUTO_INCREMENT PRIMARY KEY, bh_wjauto INT, bh_chart VARCHAR(10), bh_chymd VARCHAR(8), bh_yuhyung VARCHAR(10),
  bh_saupkiho VARCHAR(20), bh_kwange VARCHAR(20), bh_piboname VARCHAR(100), bh_pibojumin VARCHAR(64), bh_jungno VARCHAR(20), bh_jongbl VARCHAR(20),
  bh_upchemyung VARCHAR(100), bh_sungkiho VARCHAR(20), bh_sagoymd VARCHAR(8), bh_okymd VARCHAR(8), bh_username VARCHAR(20), bh_acceptno VARCHAR(20),
  bh_vouchno VARCHAR(20), bh_etc1 VARCHAR(255), bh_etc2 VARCHAR(255), bh_etc3 VARCHAR(255), bh_etc4 VARCHAR(255), bh_etc5 VARCHAR(255), bh_enctype VARCHAR(10),
  UNIQUE KEY (bh_chart, bh_chymd));
CREATE TABLE IF NOT EXISTS msg2 (msg2_ymd VARCHAR(8), msg2_jumin VARCHAR(64), msg2_saup VARCHAR(10), msg2_jinchal VARCHAR(10), msg2_motherjumin VARCHAR(64),
  msg2_yuhyung VARCHAR(10), msg2_saupkiho VARCHAR(20), msg2_piboname VARCHAR(100), msg2_sisulkiho VARCHAR(20), msg2_jongbl VARCHAR(20), msg2_enctype VARCHAR(10));
CREATE TABLE IF NOT EXISTS doctor (doctor_saup VARCHAR(10), doctor_name VARCHAR(100));
CREATE TABLE IF NOT EXISTS dd (dd_saup VARCHAR(10), dd_chart VARCHAR(10), dd_ymd VARCHAR(8));
CREATE TABLE IF NOT EXISTS dd0 LIKE dd; CREATE TABLE IF NOT EXISTS dd1 LIKE dd; CREATE TABLE IF NOT EXISTS dd2 LIKE dd; CREATE TABLE IF NOT EXISTS dd3 LIKE dd; CREATE TABLE IF NOT EXISTS dd4 LIKE dd;
CREATE TABLE IF NOT EXISTS dd5 LIKE dd; CREATE TABLE IF NOT EXISTS dd6 LIKE dd; CREATE TABLE IF NOT EXISTS dd7 LIKE dd; CREATE TABLE IF NOT EXISTS dd8 LIKE dd; CREATE TABLE IF NOT EXISTS dd9 LIKE dd;
-- The branch settings (WKSREC) read after login; one branch.
CREATE TABLE IF NOT EXISTS saup (saup_code VARCHAR(10) NOT NULL PRIMARY KEY, saup_yoyangno VARCHAR(20), saup_sangho VARCHAR(100), saup_ksetup11 VARCHAR(10));
INSERT IGNORE INTO saup VALUES ('1', '12345678', '엘라의원', 'N');
-- REPLACE INTO piinformation replaces on pi_jumin.
CREATE TABLE IF NOT EXISTS piinformation (pi_saup VARCHAR(10), pi_yoyangkiho VARCHAR(20), pi_jumin VARCHAR(64) NOT NULL PRIMARY KEY, pi_ymd VARCHAR(8),
  pi_suname VARCHAR(100), pi_relationship VARCHAR(20), pi_username VARCHAR(20), pi_indate VARCHAR(20), pi_sign TEXT, pi_hospital VARCHAR(100), pi_etc1 VARCHAR(255),
  pi_etc2 VARCHAR(255), pi_etc3 VARCHAR(255), pi_etc4 VARCHAR(255), pi_etc5 VARCHAR(255), pi_chk1 VARCHAR(10), pi_chk2 VARCHAR(10), pi_form TEXT, pi_xml TEXT, pi_enctype VARCHAR(10));
CREATE TABLE IF NOT EXISTS firstchartlog (fc_logauto INT AUTO_INCREMENT PRIMARY KEY, fc_fymd VARCHAR(8), fc_chart VARCHAR(10), fc_username VARCHAR(20), fc_memo TEXT);
CREATE TABLE IF NOT EXISTS progressnotelog (prog_logauto INT AUTO_INCREMENT PRIMARY KEY, prog_ymd VARCHAR(8), prog_chart VARCHAR(10), prog_memo TEXT);
CREATE TABLE IF NOT EXISTS nslogs (ns_logauto INT AUTO_INCREMENT PRIMARY KEY, ns_logdate DATETIME, ns_ymd VARCHAR(8), ns_chart VARCHAR(10), ns_username VARCHAR(20), ns_memo TEXT);

USE test;
CREATE TABLE IF NOT EXISTS ys LIKE cs2002.ys;
CREATE TABLE IF NOT EXISTS jk LIKE cs2002.jk;

USE support;
-- Templates of the monthly cs2002.chYYYYMM / laYYYYMM tables (CREATE TABLE ... LIKE support.ch / support.la).
-- The numeric ch columns are NOT NULL DEFAULT 0: the lab conversion converts them without a NULL check.
CREATE TABLE IF NOT EXISTS ch (ch_auto INT AUTO_INCREMENT PRIMARY KEY, ch_gdauto INT NOT NULL DEFAULT 0, ch_jrauto INT NOT NULL DEFAULT 0, ch_jyauto INT NOT NULL DEFAULT 0,
  ch_saup VARCHAR(10), ch_weibgu VARCHAR(10), ch_chart VARCHAR(10), ch_yuhyung VARCHAR(10), ch_jinchal VARCHAR(10), ch_ymd VARCHAR(8), ch_gubun VARCHAR(10),
  ch_sebugubun VARCHAR(10), ch_jupymd VARCHAR(8), ch_dup1 INT NOT NULL DEFAULT 0, ch_dup INT NOT NULL DEFAULT 0, ch_yscode VARCHAR(20), ch_chk VARCHAR(10),
  ch_myung VARCHAR(100), ch_ilto VARCHAR(20), ch_chongto VARCHAR(20), ch_haesu VARCHAR(20), ch_gumymd VARCHAR(14), ch_subcode VARCHAR(20), ch_submyung VARCHAR(100),
  ch_sutakchk VARCHAR(10), ch_jungsang VARCHAR(10), ch_values VARCHAR(100), ch_mcodegubun VARCHAR(10), ch_savechk VARCHAR(10), ch_yongbup VARCHAR(10), ch_chamgo TEXT,
  ch_username VARCHAR(20), ch_dc VARCHAR(10), ch_orderday INT, ch_orderchongto INT NOT NULL DEFAULT 0, ch_oilto INT NOT NULL DEFAULT 0, ch_ohaesu INT NOT NULL DEFAULT 0,
  ch_ochongto INT NOT NULL DEFAULT 0, ch_oyongbup VARCHAR(10), ch_osutak VARCHAR(255), ch_progress VARCHAR(10), ch_progressrtf TEXT, ch_indate VARCHAR(20),
  ch_acdate VARCHAR(20), ch_opdate VARCHAR(20), ch_acuser VARCHAR(20), ch_opuser VARCHAR(20), ch_accert VARCHAR(10), ch_opcert VARCHAR(10), ch_etc1 VARCHAR(255),
  ch_etc2 VARCHAR(255), ch_etc3 VARCHAR(255), ch_etc4 VARCHAR(255), ch_etc5 VARCHAR(255), ch_etc6 VARCHAR(255), ch_etc7 VARCHAR(255), ch_etc8 VARCHAR(255),
  ch_etc9 VARCHAR(255), ch_etc10 VARCHAR(255));
-- REPLACE INTO laYYYYMM replaces on la_auto (0 = new row). la_dc = '' counts as not cancelled; la_etc5 holds the six normal-range limits.
CREATE TABLE IF NOT EXISTS la (la_auto INT AUTO_INCREMENT PRIMARY KEY, la_gdauto INT, la_chauto INT, la_jyauto INT, la_key VARCHAR(60), la_dup INT, la_barno VARCHAR(10),
  la_yscode VARCHAR(20), la_subcode VARCHAR(20), la_submyung VARCHAR(100), la_chk VARCHAR(10), la_beginymd VARCHAR(14), la_finishymd VARCHAR(14), la_values VARCHAR(100),
  la_jungsang VARCHAR(10), la_chamgo TEXT, la_abnormal VARCHAR(10), la_danwi VARCHAR(20), la_equipno INT, la_equipcomputer VARCHAR(20), la_equiplink INT,
  la_midcode VARCHAR(10), la_sampletype VARCHAR(20), la_labs VARCHAR(10), la_linkno VARCHAR(255), la_bartype VARCHAR(20), la_username VARCHAR(20),
  la_etc1 VARCHAR(20), la_etc2 VARCHAR(255), la_etc3 VARCHAR(255), la_etc4 VARCHAR(255), la_etc5 VARCHAR(255), la_dc VARCHAR(10) DEFAULT '', la_indate VARCHAR(20),
  la_acdate VARCHAR(20), la_opdate VARCHAR(20), la_acuser VARCHAR(20), la_opuser VARCHAR(20), la_acsign TEXT, la_opsign TEXT, la_accert VARCHAR(10), la_opcert VARCHAR(10),
  la_etc6 VARCHAR(255), la_etc7 VARCHAR(255), la_etc8 VARCHAR(255), la_etc9 VARCHAR(255), la_etc10 VARCHAR(255));

USE emr;
CREATE TABLE IF NOT EXISTS emrchartforms (ecf_saup VARCHAR(10), ecf_chart VARCHAR(10), ecf_suname VARCHAR(100), ecf_ymd VARCHAR(8), ecf_mrfname VARCHAR(100),
  ecf_insertdate VARCHAR(20), ecf_username VARCHAR(20), ecf_mrfcode VARCHAR(20));
