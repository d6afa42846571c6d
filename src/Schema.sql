-- The product database that PTRupdateTool reads: the product master and the view vu_productList_PTR.
-- Written in SQL that both SQL Server and SQLite take (100.0 keeps SQLite off integer division).
-- GSTRate and VatRate are text: an empty or NULL rate is one that was not yet set.
CREATE TABLE ProductMaster (
    Product_RowId INT NOT NULL PRIMARY KEY,
    Itemcode VARCHAR(20) NOT NULL,
    ItemName VARCHAR(200) NOT NULL,
    CompanyCode VARCHAR(20) NOT NULL,
    CompanyName VARCHAR(100) NOT NULL,
    DivisionName VARCHAR(100),
    category VARCHAR(50),
    GSTRate VARCHAR(10),
    VatRate VARCHAR(10),
    selling_rate DECIMAL(18, 2),
    PTS DECIMAL(18, 2),
    MRP DECIMAL(18, 2),
    BatchNo VARCHAR(30),
    Stock DECIMAL(18, 3)
);

-- current margin = (MRP excl. VAT - selling price) / (MRP excl. VAT) * 100
-- revised PTR = MRP excl. GST - MRP excl. GST * current margin / 100
-- revised margin amount = MRP excl. GST - revised PTR
CREATE VIEW vu_productList_PTR AS
SELECT Product_RowId, Itemcode, ItemName, CompanyCode, CompanyName, DivisionName, category,
       GSTRate, VatRate, selling_rate, PTS, MRP, BatchNo, Stock, current_ptr_margin_perc, revised_ptr,
       MRPExclGST - revised_ptr AS revised_margin_amount
FROM (SELECT m.*, MRPExclGST - MRPExclGST * current_ptr_margin_perc / 100.0 AS revised_ptr
      FROM (SELECT r.*,
                   (MRPExclVAT - selling_rate) / NULLIF(MRPExclVAT, 0) * 100.0 AS current_ptr_margin_perc
            FROM (SELECT p.*,
                         MRP * 100.0 / (100.0 + CAST(COALESCE(NULLIF(VatRate, ''), '0') AS DECIMAL(9, 2))) AS MRPExclVAT,
                         MRP * 100.0 / (100.0 + CAST(COALESCE(NULLIF(GSTRate, ''), '0') AS DECIMAL(9, 2))) AS MRPExclGST
                  FROM ProductMaster p) r) m) v;
