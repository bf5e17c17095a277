-- Depreciation routines of the MySQL branches (rules: /work/shared/docs/database.md).
-- No COMMIT/transaction here: each caller wraps the call in its own transaction.
SET NAMES utf8mb4;

DROP PROCEDURE IF EXISTS SET_MONTH_DEPRE;
DROP PROCEDURE IF EXISTS SPECIAL_DEPRE_PROCESS;
DROP PROCEDURE IF EXISTS SPECIAL_ROLLBACK;
DROP PROCEDURE IF EXISTS DEPRECIATION_PROCESS;

DELIMITER //

-- Writes one month's amount into the asset's history row of year P_YEAR and recomputes its ALL_DEPRE
-- (SPECIAL_DEPRE_PROCESS posts a month, SPECIAL_ROLLBACK writes 0 back).
CREATE PROCEDURE SET_MONTH_DEPRE(IN P_ASSET_CODE VARCHAR(20), IN P_YEAR INT, IN P_MONTH INT, IN P_AMOUNT DECIMAL(18,2),
                                 IN P_USER_ID VARCHAR(20))
BEGIN
    UPDATE ASSET_DEPRE_HISTORY
       SET JAN_DEPRE = IF(P_MONTH = 1, P_AMOUNT, JAN_DEPRE), FEB_DEPRE = IF(P_MONTH = 2, P_AMOUNT, FEB_DEPRE),
           MAR_DEPRE = IF(P_MONTH = 3, P_AMOUNT, MAR_DEPRE), APR_DEPRE = IF(P_MONTH = 4, P_AMOUNT, APR_DEPRE),
           MAY_DEPRE = IF(P_MONTH = 5, P_AMOUNT, MAY_DEPRE), JUN_DEPRE = IF(P_MONTH = 6, P_AMOUNT, JUN_DEPRE),
           JUL_DEPRE = IF(P_MONTH = 7, P_AMOUNT, JUL_DEPRE), AUG_DEPRE = IF(P_MONTH = 8, P_AMOUNT, AUG_DEPRE),
           SEP_DEPRE = IF(P_MONTH = 9, P_AMOUNT, SEP_DEPRE), OCT_DEPRE = IF(P_MONTH = 10, P_AMOUNT, OCT_DEPRE),
           NOV_DEPRE = IF(P_MONTH = 11, P_AMOUNT, NOV_DEPRE), DEC_DEPRE = IF(P_MONTH = 12, P_AMOUNT, DEC_DEPRE),
           USER_ID = P_USER_ID, UPDATE_TIME = NOW()
     WHERE ASSET_CODE = P_ASSET_CODE AND DEPRE_YEAR = P_YEAR;
    UPDATE ASSET_DEPRE_HISTORY
       SET ALL_DEPRE = JAN_DEPRE + FEB_DEPRE + MAR_DEPRE + APR_DEPRE + MAY_DEPRE + JUN_DEPRE
                     + JUL_DEPRE + AUG_DEPRE + SEP_DEPRE + OCT_DEPRE + NOV_DEPRE + DEC_DEPRE
     WHERE ASSET_CODE = P_ASSET_CODE AND DEPRE_YEAR = P_YEAR;
END //

-- Posts one month for one asset: the month after DEPRE_DATE, or the month of
-- COALESCE(INSTALL_DATE, BUY_DATE) when none was posted yet.
-- Net price: SCRAP_FLAG IN -> CAL_PRICE, EX -> CAL_PRICE - SCRAP_VALUE. Cap: CAL_PRICE - SCRAP_VALUE.
-- Yearly amount (rate 100/LIFE for SL, 200/LIFE for DB as depreClass.vb; the stored DEPRE_RATE when LIFE is empty):
--   SL  = net price / LIFE, the same every month of the life;
--   DB  = (net price - ALL_DEPRE of the years before) x 2 / LIFE, so constant within a calendar year;
--   SYD = net price x (LIFE - k) / (LIFE (LIFE + 1) / 2), k = whole years of use before the month.
-- Month's amount: DIV_FLAG M -> yearly / 12; D -> yearly x days / 365 (days of the month; the first
-- month counts from the install/buy day). Rounded to 2 decimals.
-- The last month of the life, or the month that would pass the cap, posts the rest up to the cap
-- and sets the item's STATUS '4'.
CREATE PROCEDURE SPECIAL_DEPRE_PROCESS(IN P_ASSET_CODE VARCHAR(20), IN P_USER_ID VARCHAR(20),
                                       OUT P_OUTPUT_MSG VARCHAR(1024))
proc: BEGIN
    DECLARE v_cal, v_scrap, v_net, v_cap, v_base DECIMAL(18,3);
    DECLARE v_rate DECIMAL(9,2);
    DECLARE v_type VARCHAR(3);
    DECLARE v_div, v_flag VARCHAR(2);
    DECLARE v_life, v_n, v_end, v_y, v_m, v_num, v_den, v_days, v_per INT;
    DECLARE v_start, v_first, v_last, v_month DATE;
    DECLARE v_total, v_pre, v_amt DECIMAL(18,2);
    DECLARE v_expired BOOLEAN DEFAULT FALSE;

    IF NOT EXISTS (SELECT 1 FROM ASSET_ITEM I JOIN ASSET_DEPRE_INFO D ON D.ASSET_CODE = I.ASSET_CODE
                   WHERE I.ASSET_CODE = P_ASSET_CODE) THEN
        SET P_OUTPUT_MSG = CONCAT('ไม่พบข้อมูลค่าเสื่อมราคาของทรัพย์สินรหัส ', P_ASSET_CODE);
        LEAVE proc;
    END IF;

    SELECT IFNULL(I.CAL_PRICE, 0), IFNULL(D.SCRAP_VALUE, 0), D.SCRAP_FLAG, D.DEPRE_TYPE, D.DEPRE_RATE, D.DIV_FLAG,
           I.LIFE, COALESCE(I.INSTALL_DATE, I.BUY_DATE), D.DEPRE_DATE
      INTO v_cal, v_scrap, v_flag, v_type, v_rate, v_div, v_life, v_start, v_last
      FROM ASSET_ITEM I JOIN ASSET_DEPRE_INFO D ON D.ASSET_CODE = I.ASSET_CODE
     WHERE I.ASSET_CODE = P_ASSET_CODE;

    SET v_net = IF(v_flag = 'EX', v_cal - v_scrap, v_cal);
    SET v_cap = v_cal - v_scrap;
    SELECT IFNULL(SUM(ALL_DEPRE), 0) INTO v_total FROM ASSET_DEPRE_HISTORY WHERE ASSET_CODE = P_ASSET_CODE;

    IF v_start IS NULL THEN
        SET P_OUTPUT_MSG = CONCAT('ทรัพย์สินรหัส ', P_ASSET_CODE, ' ไม่มีวันที่ซื้อ');
        LEAVE proc;
    END IF;
    IF v_total >= v_cap THEN
        SET P_OUTPUT_MSG = CONCAT('ทรัพย์สินรหัส ', P_ASSET_CODE, ' คิดค่าเสื่อมราคาครบแล้ว');
        LEAVE proc;
    END IF;

    SET v_first = v_start - INTERVAL (DAY(v_start) - 1) DAY;
    SET v_month = IF(v_last IS NULL, v_first, LAST_DAY(v_last) + INTERVAL 1 DAY);
    SET v_n = PERIOD_DIFF(EXTRACT(YEAR_MONTH FROM v_month), EXTRACT(YEAR_MONTH FROM v_first));
    SET v_y = YEAR(v_month);
    SET v_m = MONTH(v_month);
    SELECT IFNULL(SUM(ALL_DEPRE), 0) INTO v_pre FROM ASSET_DEPRE_HISTORY
     WHERE ASSET_CODE = P_ASSET_CODE AND DEPRE_YEAR < v_y;

    -- yearly amount = v_base x v_num / v_den
    SET v_base = IF(v_type = 'DB', v_net - v_pre, v_net);
    IF IFNULL(v_life, 0) > 0 THEN
        SET v_num = CASE v_type WHEN 'SL' THEN 1 WHEN 'DB' THEN 2
                                WHEN 'SYD' THEN 2 * GREATEST(v_life - FLOOR(v_n / 12), 0) ELSE 0 END;
        SET v_den = IF(v_type = 'SYD', v_life * (v_life + 1), v_life);
    ELSE
        SET v_num = IF(v_type IN ('SL', 'DB'), IFNULL(v_rate, 0) * 100, 0);
        SET v_den = 10000;
    END IF;

    IF v_div = 'D' THEN
        SET v_days = IF(v_n = 0, DATEDIFF(LAST_DAY(v_month), v_start) + 1, DAY(LAST_DAY(v_month)));
        SET v_amt = ROUND(v_base * v_num * v_days / (v_den * 365), 2);
        SET v_per = PERIOD_DIFF(EXTRACT(YEAR_MONTH FROM v_start + INTERVAL v_life YEAR - INTERVAL 1 DAY),
                                EXTRACT(YEAR_MONTH FROM v_first));
    ELSE
        SET v_amt = ROUND(v_base * v_num / (v_den * 12), 2);
        SET v_per = v_life * 12 - 1;
    END IF;

    SET v_end = IF(IFNULL(v_life, 0) > 0, v_per, NULL);
    IF v_n >= v_end OR v_total + v_amt >= v_cap THEN
        SET v_amt = v_cap - v_total;
        SET v_expired = TRUE;
    END IF;

    IF NOT EXISTS (SELECT 1 FROM ASSET_DEPRE_HISTORY WHERE ASSET_CODE = P_ASSET_CODE AND DEPRE_YEAR = v_y) THEN
        INSERT INTO ASSET_DEPRE_HISTORY (ASSET_CODE, DEPRE_YEAR, BUY_DATE, INSTALL_DATE, CAL_PRICE, USER_ID, UPDATE_TIME)
        SELECT ASSET_CODE, v_y, BUY_DATE, INSTALL_DATE, CAL_PRICE, P_USER_ID, NOW()
          FROM ASSET_ITEM WHERE ASSET_CODE = P_ASSET_CODE;
    END IF;
    CALL SET_MONTH_DEPRE(P_ASSET_CODE, v_y, v_m, v_amt, P_USER_ID);

    UPDATE ASSET_DEPRE_INFO
       SET DEPRE_DATE = LAST_DAY(v_month),
           DEPRE_TOTAL = (SELECT IFNULL(SUM(H.ALL_DEPRE), 0) FROM ASSET_DEPRE_HISTORY H WHERE H.ASSET_CODE = P_ASSET_CODE),
           USER_ID = P_USER_ID, UPDATE_TIME = NOW()
     WHERE ASSET_CODE = P_ASSET_CODE;

    IF v_expired THEN
        UPDATE ASSET_ITEM SET STATUS = '4', STATUS_DATE = LAST_DAY(v_month) WHERE ASSET_CODE = P_ASSET_CODE;
    END IF;

    SET P_OUTPUT_MSG = CONCAT('ทรัพย์สินรหัส ', P_ASSET_CODE, ' ประมวลผลค่าเสื่อมราคาเดือน ', LPAD(v_m, 2, '0'), '/', v_y,
                              ' จำนวน ', FORMAT(v_amt, 2), ' เรียบร้อย',
                              IF(v_expired, ' (คิดค่าเสื่อมราคาครบแล้ว)', ''));
END //

-- Undoes the asset's last posted month (the month of DEPRE_DATE): zeroes it in that year's history
-- row (the row goes when all its months are 0), recomputes ALL_DEPRE and DEPRE_TOTAL, moves DEPRE_DATE
-- to the end of the month before (NULL after the first month) and puts a STATUS '4' back to '0'
-- when the total is below the cap again.
CREATE PROCEDURE SPECIAL_ROLLBACK(IN P_USER_ID VARCHAR(20), IN P_ASSET_CODE VARCHAR(20))
proc: BEGIN
    DECLARE v_last, v_start DATE;
    DECLARE v_y, v_m INT;
    DECLARE v_total DECIMAL(18,2);
    DECLARE v_cap DECIMAL(18,3);

    SELECT D.DEPRE_DATE, COALESCE(I.INSTALL_DATE, I.BUY_DATE), IFNULL(I.CAL_PRICE, 0) - IFNULL(D.SCRAP_VALUE, 0)
      INTO v_last, v_start, v_cap
      FROM ASSET_DEPRE_INFO D LEFT JOIN ASSET_ITEM I ON I.ASSET_CODE = D.ASSET_CODE
     WHERE D.ASSET_CODE = P_ASSET_CODE;
    IF v_last IS NULL THEN
        LEAVE proc;
    END IF;
    SET v_y = YEAR(v_last);
    SET v_m = MONTH(v_last);

    CALL SET_MONTH_DEPRE(P_ASSET_CODE, v_y, v_m, 0, P_USER_ID);
    DELETE FROM ASSET_DEPRE_HISTORY
     WHERE ASSET_CODE = P_ASSET_CODE AND DEPRE_YEAR = v_y
       AND JAN_DEPRE = 0 AND FEB_DEPRE = 0 AND MAR_DEPRE = 0 AND APR_DEPRE = 0 AND MAY_DEPRE = 0 AND JUN_DEPRE = 0
       AND JUL_DEPRE = 0 AND AUG_DEPRE = 0 AND SEP_DEPRE = 0 AND OCT_DEPRE = 0 AND NOV_DEPRE = 0 AND DEC_DEPRE = 0;

    SELECT IFNULL(SUM(ALL_DEPRE), 0) INTO v_total FROM ASSET_DEPRE_HISTORY WHERE ASSET_CODE = P_ASSET_CODE;
    UPDATE ASSET_DEPRE_INFO
       SET DEPRE_DATE = IF(PERIOD_DIFF(EXTRACT(YEAR_MONTH FROM v_last), EXTRACT(YEAR_MONTH FROM IFNULL(v_start, '0001-01-01'))) <= 0,
                           NULL, LAST_DAY(v_last - INTERVAL 1 MONTH)),
           DEPRE_TOTAL = v_total, USER_ID = P_USER_ID, UPDATE_TIME = NOW()
     WHERE ASSET_CODE = P_ASSET_CODE;
    UPDATE ASSET_ITEM SET STATUS = '0', STATUS_DATE = NULL
     WHERE ASSET_CODE = P_ASSET_CODE AND STATUS = '4' AND v_total < v_cap;
END //

-- One period for all assets, picked as AM02.vb:82-102 picks them: never depreciated and first month
-- (install, else buy) = P_NEXT_MONTH/P_NEXT_YEAR, or DEPRE_DATE in P_MONTH/P_YEAR; type <> '1', STATUS '0'
-- (applied to both). On a first run the client passes the same month twice: then only the first kind.
-- Each gets SPECIAL_DEPRE_PROCESS; the period is recorded in ASSET_DEPRE_MONTH_YEAR_HISTORY.
CREATE PROCEDURE DEPRECIATION_PROCESS(IN P_USER_ID VARCHAR(20), IN P_MONTH VARCHAR(10), IN P_YEAR VARCHAR(10),
                                      IN P_NEXT_MONTH VARCHAR(10), IN P_NEXT_YEAR VARCHAR(10),
                                      OUT O_TOTAL_RECORD INT, OUT O_TOTAL_EXPIRE INT,
                                      OUT O_MONTH VARCHAR(255), OUT O_YEAR VARCHAR(255))
BEGIN
    DECLARE v_m, v_y, v_nm, v_ny INT;
    DECLARE v_code VARCHAR(20) DEFAULT '';
    DECLARE v_next VARCHAR(20);
    DECLARE v_msg VARCHAR(1024);

    SET v_m = CAST(P_MONTH AS UNSIGNED), v_y = CAST(P_YEAR AS UNSIGNED);
    SET v_nm = CAST(P_NEXT_MONTH AS UNSIGNED), v_ny = CAST(P_NEXT_YEAR AS UNSIGNED);
    SET O_TOTAL_RECORD = 0, O_TOTAL_EXPIRE = 0;

    -- codes in order; a posted asset no longer matches, so the next one is the smallest code after the last
    each_asset: LOOP
        SET v_next = NULL;
        SELECT MIN(I.ASSET_CODE) INTO v_next
          FROM ASSET_ITEM I LEFT JOIN ASSET_DEPRE_INFO AD ON I.ASSET_CODE = AD.ASSET_CODE
         WHERE I.ASSET_CODE > v_code
           AND ((AD.DEPRE_DATE IS NULL
                 AND MONTH(COALESCE(I.INSTALL_DATE, I.BUY_DATE)) = v_nm
                 AND YEAR(COALESCE(I.INSTALL_DATE, I.BUY_DATE)) = v_ny)
                OR (AD.DEPRE_DATE IS NOT NULL AND NOT (v_m = v_nm AND v_y = v_ny)
                    AND MONTH(AD.DEPRE_DATE) = v_m AND YEAR(AD.DEPRE_DATE) = v_y))
           AND I.ASSET_TYPE <> '1'
           AND I.STATUS = '0';
        IF v_next IS NULL THEN
            LEAVE each_asset;
        END IF;
        CALL SPECIAL_DEPRE_PROCESS(v_next, P_USER_ID, v_msg);
        SET O_TOTAL_RECORD = O_TOTAL_RECORD + 1;
        IF (SELECT STATUS FROM ASSET_ITEM WHERE ASSET_CODE = v_next) = '4' THEN
            SET O_TOTAL_EXPIRE = O_TOTAL_EXPIRE + 1;
        END IF;
        SET v_code = v_next;
    END LOOP;

    INSERT INTO ASSET_DEPRE_MONTH_YEAR_HISTORY (DEPRE_MONTH, DEPRE_YEAR, PROCESS_FLAG, USER_ID, PROCESS_DATE)
    VALUES (v_nm, v_ny, '*', P_USER_ID, NOW())
    ON DUPLICATE KEY UPDATE PROCESS_FLAG = '*', USER_ID = P_USER_ID, PROCESS_DATE = NOW();

    SET O_MONTH = P_NEXT_MONTH, O_YEAR = P_NEXT_YEAR;
END //

DELIMITER ;
