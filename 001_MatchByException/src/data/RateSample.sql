-- The RateSample database: the lookups, the rates and the customer services, and the SQL text of
-- the stored procedures that MainForm calls (kept in Procedures, where the SQL Server stand-in
-- reads them). The build turns this script into RateSample.mdf, a SQLite file.
CREATE TABLE ServiceType (ServiceTypeID INTEGER PRIMARY KEY, ServiceTypeDesc NVARCHAR(100) NOT NULL, IsBillable BIT NOT NULL);
CREATE TABLE SubLocation (SubLocationID INTEGER PRIMARY KEY, SubLocationDesc NVARCHAR(100) NOT NULL, LocationID INT NOT NULL);
CREATE TABLE Customer (CustomerID INTEGER PRIMARY KEY, CustomerName NVARCHAR(100) NOT NULL, CustomerTypeID INT NOT NULL,
    CustomerSubLocationID INT NOT NULL REFERENCES SubLocation (SubLocationID));
CREATE TABLE ContainerSize (ContainerSizeID INTEGER PRIMARY KEY, ContinerSizeDesc NVARCHAR(100) NOT NULL);
CREATE TABLE WeightClass (WeightClassID INTEGER PRIMARY KEY, WeightClassDesc NVARCHAR(100) NOT NULL);
-- A rate names a service type; each other criterion it leaves NULL matches any value.
CREATE TABLE Rate (RateID INTEGER PRIMARY KEY, RateName NVARCHAR(100) NOT NULL,
    ServiceTypeID INT NOT NULL REFERENCES ServiceType (ServiceTypeID), CustomerID INT REFERENCES Customer (CustomerID),
    DeliverySubLocationID INT REFERENCES SubLocation (SubLocationID), ContainerSizeID INT REFERENCES ContainerSize (ContainerSizeID),
    WeightClassID INT REFERENCES WeightClass (WeightClassID), EffectiveDate DATETIME NOT NULL, ExpirationDate DATETIME,
    RateAmount MONEY NOT NULL);
CREATE TABLE CustomerService (CustomerServiceID INTEGER PRIMARY KEY, ServiceTypeID INT NOT NULL, CustomerID INT NOT NULL,
    DeliverySubLocationID INT, ContainerSizeID INT, WeightClassID INT, RateID INT REFERENCES Rate (RateID), ServiceDate DATETIME);
CREATE TABLE Procedures (Name NVARCHAR(128) PRIMARY KEY, Body NVARCHAR(4000) NOT NULL);

INSERT INTO ServiceType VALUES (1, 'Delivery', 1), (2, 'Pickup', 1), (3, 'Swap', 1), (4, 'Inspection', 0);
INSERT INTO SubLocation VALUES (1, 'North Yard', 1), (2, 'South Yard', 1), (3, 'Harbor Dock', 2);
INSERT INTO Customer VALUES (1, 'Acme Hauling', 1, 1), (2, 'Baker Supply', 1, 2), (3, 'Coastal Freight', 2, 3);
INSERT INTO ContainerSize VALUES (1, '20 ft'), (2, '40 ft'), (3, '45 ft');
INSERT INTO WeightClass VALUES (1, 'Light'), (2, 'Medium'), (3, 'Heavy');
-- General rates, the exceptions to them (more criteria named), a tie (Acme's heavy delivery
-- meets rates 2 and 3, each naming one criterion), an expired rate, and no rate at all for
-- Inspection or for a Swap by anyone but Baker Supply.
INSERT INTO Rate VALUES
    (1, 'Standard delivery', 1, NULL, NULL, NULL, NULL, '2000-01-01', NULL, 100.00),
    (2, 'Acme delivery', 1, 1, NULL, NULL, NULL, '2000-01-01', NULL, 85.00),
    (3, 'Heavy delivery', 1, NULL, NULL, NULL, 3, '2000-01-01', NULL, 130.00),
    (4, 'Standard pickup', 2, NULL, NULL, NULL, NULL, '2000-01-01', NULL, 60.00),
    (5, 'Harbor pickup, 40 ft', 2, NULL, 3, 2, NULL, '2000-01-01', NULL, 75.50),
    (6, 'Baker swap', 3, 2, NULL, NULL, NULL, '2000-01-01', NULL, 90.00),
    (7, 'Old standard delivery', 1, NULL, NULL, NULL, NULL, '1990-01-01', '1999-12-31', 95.00);
INSERT INTO CustomerService VALUES
    (1, 1, 2, 1, 1, 1, 1, '2026-03-02'),
    (2, 1, 1, 2, 2, 2, 2, '2026-03-03'),
    (3, 2, 3, 3, 2, 2, 5, '2026-03-04'),
    (4, 2, 2, 1, 1, 1, 4, '2026-03-05'),
    (5, 3, 2, 2, 3, 3, 6, '2026-03-06'),
    (6, 1, 3, 3, 3, 3, 3, '2026-03-09');

INSERT INTO Procedures VALUES ('up_RetrieveServices',
'SELECT cs.CustomerServiceID, cs.ServiceTypeID, cs.CustomerID, cs.DeliverySubLocationID, cs.ContainerSizeID,
    cs.WeightClassID, r.RateID, r.RateName, r.RateAmount, cs.ServiceDate
FROM CustomerService cs LEFT JOIN Rate r ON r.RateID = cs.RateID
WHERE @EmptySet = 0
ORDER BY cs.CustomerServiceID');
-- -1 stands for a criterion not given, which only a rate leaving it NULL matches. Of the
-- matching rates, those naming the most criteria win.
INSERT INTO Procedures VALUES ('up_GetRateByCriteria',
'WITH Matching AS (
    SELECT RateAmount, (CustomerID IS NOT NULL) + (DeliverySubLocationID IS NOT NULL)
        + (ContainerSizeID IS NOT NULL) + (WeightClassID IS NOT NULL) AS Specificity
    FROM Rate
    WHERE ServiceTypeID = @ServiceTypeID
        AND (CustomerID IS NULL OR CustomerID = @CustomerID)
        AND (DeliverySubLocationID IS NULL OR DeliverySubLocationID = @DeliverySubLocationID)
        AND (ContainerSizeID IS NULL OR ContainerSizeID = @ContainerSizeID)
        AND (WeightClassID IS NULL OR WeightClassID = @WeightClassID)
        AND date(EffectiveDate) <= date(@ServiceDate)
        AND (ExpirationDate IS NULL OR date(@ServiceDate) <= date(ExpirationDate)))
SELECT RateAmount FROM Matching WHERE Specificity = (SELECT MAX(Specificity) FROM Matching)');
