-- ---------------------------------------------------------------
--   BDLis: catálogo de la Lista de Espera (SQL Server)
-- ---------------------------------------------------------------
CREATE TABLE LisPrm (
    LisPrm_Cve char(4) NOT NULL PRIMARY KEY,
    LisPrm_Emp char(80) NULL,
    LisPrm_Vec char(250) NULL,
    LisPrm_NomImp char(100) NULL,
    LisPrm_Fol int NOT NULL DEFAULT 0,
    LisPrm_Asu char(100) NULL,
    LisPrm_Msg char(100) NULL,
    LisPrm_CveLoc char(20) NULL,
    LisPrm_Psw char(10) NULL
);
INSERT INTO LisPrm (LisPrm_Cve, LisPrm_Fol) VALUES ('0001', 0);
CREATE TABLE LisCdx (
    LisCdx_Con int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LisCdx_Cve int NULL,
    LisCdx_Nom char(52) NULL,
    LisCdx_FecR datetime NULL,
    LisCdx_FecA datetime NULL,
    LisCdx_Sta char(1) NULL,
    LisCdx_Per int NULL,
    LisCdx_Min int NULL,
    LisCdx_Tel char(20) NULL
);
GO
CREATE VIEW vwCdx AS SELECT LisCdx_Con AS aCon, LisCdx_Cve AS aCve, '-' AS aHorR, '-' AS aMinE, LisCdx_Nom AS aNom, LisCdx_Sta AS aSta, LisCdx_FecR AS aFecR, LisCdx_FecA AS aFecA, LisCdx_Per AS aPer, LisCdx_Min AS aMin, LisCdx_Tel AS aTel FROM LisCdx
GO
CREATE PROCEDURE dbo.sp_Folio AS
UPDATE LisPrm SET LisPrm_Fol = LisPrm_Fol + 1 WHERE LisPrm_Cve = '0001';
SELECT LisPrm_Fol FROM LisPrm WHERE LisPrm_Cve = '0001';
GO
