-- Tools: CLEAR_DATABASE (main.vb mnuClearDB) and GET_PRE_DEPRE (AR001/AR002/AR004 queries in main.vb).
DELIMITER //

-- Depreciation of an asset in the years before P_YEAR (sum of ALL_DEPRE), never NULL:
-- price 10000, 3000 before, 2000 this year -> CAL_PRICE - GET_PRE_DEPRE = 7000 (main.vb:580-585).
CREATE FUNCTION GET_PRE_DEPRE(P_ASSET_CODE VARCHAR(20), P_YEAR INT) RETURNS DECIMAL(18,2) READS SQL DATA
  RETURN (SELECT IFNULL(SUM(ALL_DEPRE), 0) FROM ASSET_DEPRE_HISTORY WHERE ASSET_CODE = P_ASSET_CODE AND DEPRE_YEAR < P_YEAR) //

-- Deletes the asset data and all related data (items, depreciation info and history, processed months,
-- movements, types, groups, locations); only ASSET_USER and ASSET_SYSTEM_USER stay, as main.vb's warning
-- says (main.vb mnuClearDB). DELETE, not TRUNCATE: the client's transaction holds it.
CREATE PROCEDURE CLEAR_DATABASE()
BEGIN
  DELETE FROM ASSET_MOVEMENT_HISTORY;
  DELETE FROM ASSET_DEPRE_MONTH_YEAR_HISTORY;
  DELETE FROM ASSET_DEPRE_HISTORY;
  DELETE FROM ASSET_DEPRE_INFO;
  DELETE FROM ASSET_ITEM;
  DELETE FROM ASSET_GROUP;
  DELETE FROM ASSET_TYPE;
  DELETE FROM ASSET_LOCATION;
END //

DELIMITER ;
