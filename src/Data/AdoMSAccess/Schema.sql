-- Schema of the FP Analysis report database (SQLite, read through the Jet stand-in in stubs/Jet).
-- Make a database: sqlite3 fpa.db < Schema.sql
-- Ids of regions, agencies, reservations and justifications are Guids kept as lowercase text.
-- Dates are DATETIME text 'yyyy-MM-dd HH:mm:ss'; Booleans are INTEGER 1/0.
-- Column names are the property names of the domain interfaces the saved queries feed.

CREATE TABLE Regions (Id TEXT PRIMARY KEY, Code TEXT NOT NULL UNIQUE, Name TEXT NOT NULL);
CREATE TABLE Agencies (Id TEXT PRIMARY KEY, RegionCode TEXT NOT NULL, Code TEXT NOT NULL UNIQUE, Name TEXT NOT NULL);
CREATE TABLE Reservations (Id TEXT PRIMARY KEY, AgencyCode TEXT NOT NULL, Code TEXT NOT NULL UNIQUE, Name TEXT NOT NULL);
CREATE TABLE ReportPeriods (Id INTEGER PRIMARY KEY, ReportYear INTEGER NOT NULL UNIQUE, DueDate DATETIME);

-- One report per reservation (OrganizationID = reservation code) and period, with its report information.
CREATE TABLE Reports (
  Id INTEGER PRIMARY KEY,
  OrganizationID TEXT NOT NULL,
  PeriodID INTEGER NOT NULL REFERENCES ReportPeriods(Id),
  ContactName TEXT,
  Phone TEXT,
  Email TEXT,
  CompletedAsTeam INTEGER,
  CompletionDate DATETIME,
  TimeToComplete REAL,
  Comments TEXT,
  UNIQUE (OrganizationID, PeriodID)
);

CREATE TABLE StatisticsSections (
  Id INTEGER PRIMARY KEY,
  ReportID INTEGER NOT NULL REFERENCES Reports(Id),
  TribalTrustAcres INTEGER,
  AllocatedTrustAcres INTEGER,
  GovernmentAcres INTEGER,
  CommercialTimberlandAcres INTEGER,
  CommercialWoodlandAcres INTEGER,
  HarvestAcres INTEGER,
  ProtectionAcres INTEGER,
  ReserveForestAcres INTEGER,
  CommercialTimberlandVolume REAL,
  CommercialWoodlandVolume REAL,
  TimberlandAAC REAL,
  WoodlandAAC REAL,
  OfferedVolume REAL,
  SoldVolume REAL,
  HarvestedVolume REAL,
  FreeUseVolume REAL,
  SoldValue INTEGER,
  HarvestValue INTEGER,
  FreeUseValue INTEGER,
  CordToBoardFeet INTEGER,
  ThousandBoardFeetToTon INTEGER,
  RoadConstructionMiles INTEGER,
  RoadConstructionCost INTEGER,
  RoadReconstructionMiles INTEGER,
  RoadReconstructionCost INTEGER,
  RoadMaintenanceMiles INTEGER,
  RoadMaintenanceCost INTEGER,
  PlantedAcres INTEGER,
  ThinnedAcres INTEGER,
  HazardReductionAcres INTEGER,
  SalesSupervised INTEGER,
  PaidPermits INTEGER,
  FreeUseIssued INTEGER,
  StandExams INTEGER,
  ProcessingFacilityDistance REAL,
  HauledToFacilities INTEGER,
  ServiceAreaFacilities INTEGER
);

CREATE TABLE AllocationsSections (
  Id INTEGER PRIMARY KEY,
  ReportID INTEGER NOT NULL REFERENCES Reports(Id),
  TribalPriorityAllocation INTEGER,
  CentralOperations INTEGER,
  RegionalOperations INTEGER,
  OtherRecurring INTEGER,
  FMIPNonRecurring INTEGER,
  DevelopmentNonRecurring INTEGER,
  WoodlandNonRecurring INTEGER,
  THINonRecurring INTEGER,
  OtherNonRecurring INTEGER,
  IRMP INTEGER,
  ESA INTEGER,
  FPM INTEGER,
  PresidentPlan INTEGER,
  OtherSpecial INTEGER,
  FirePreparedness INTEGER,
  FireHazardReduction INTEGER,
  EmergencyStabilization INTEGER,
  StumpageReinvestment INTEGER,
  FMDEarned INTEGER,
  FMDCarryover INTEGER,
  ForestLandAssistance INTEGER,
  InvestmentsSaleAppraisals INTEGER,
  GrantsEndowments INTEGER,
  EnterpriseContributions INTEGER,
  ClaimSettlements INTEGER,
  GamingContributions INTEGER,
  ForestUseFees INTEGER,
  OtherContributions INTEGER,
  InKindLaborValue INTEGER,
  InKindCapitalValue INTEGER
);

-- Lookups named by the sheet detail rows.
CREATE TABLE StaffTypes (Id INTEGER PRIMARY KEY, TypeName TEXT NOT NULL);
CREATE TABLE ProgramFunctions (Id INTEGER PRIMARY KEY, ProgramFunction TEXT NOT NULL);
CREATE TABLE SubFunctions (Id INTEGER PRIMARY KEY, ProgramFunctionID INTEGER NOT NULL REFERENCES ProgramFunctions(Id), SubFunction TEXT NOT NULL);
CREATE TABLE ProgramCategories (Id INTEGER PRIMARY KEY, Category TEXT NOT NULL);

-- Sheets (one per report and section) and their detail rows.
CREATE TABLE StaffingSheets (Id INTEGER PRIMARY KEY, ReportID INTEGER NOT NULL REFERENCES Reports(Id));
CREATE TABLE NeedsSheets (Id INTEGER PRIMARY KEY, ReportID INTEGER NOT NULL REFERENCES Reports(Id));
CREATE TABLE TrainingSheets (Id INTEGER PRIMARY KEY, ReportID INTEGER NOT NULL REFERENCES Reports(Id));
CREATE TABLE RetirementsSheets (Id INTEGER PRIMARY KEY, ReportID INTEGER NOT NULL REFERENCES Reports(Id));

CREATE TABLE StaffingSheetDetails (
  Id INTEGER PRIMARY KEY,
  StaffingSheetID INTEGER NOT NULL REFERENCES StaffingSheets(Id),
  TypeID INTEGER REFERENCES StaffTypes(Id),
  SubFunctionID INTEGER REFERENCES SubFunctions(Id),
  Professional REAL, Technical REAL, Support REAL, TempSeasonal REAL, Contractor REAL
);
CREATE TABLE NeedsSheetDetails (
  Id INTEGER PRIMARY KEY,
  NeedsSheetID INTEGER NOT NULL REFERENCES NeedsSheets(Id),
  SubFunctionID INTEGER REFERENCES SubFunctions(Id),
  ProfessionalServices REAL, Technical REAL, Support REAL, TempSeasonal REAL,
  PersonalServices INTEGER, ServiceContracts INTEGER, Other INTEGER, Priority INTEGER
);
CREATE TABLE TrainingSheetDetails (
  Id INTEGER PRIMARY KEY,
  TrainingSheetID INTEGER NOT NULL REFERENCES TrainingSheets(Id),
  TypeID INTEGER REFERENCES StaffTypes(Id),
  ProgramCategoryID INTEGER REFERENCES ProgramCategories(Id),
  Professional REAL, Technical REAL, Support REAL, TempSeasonal REAL, Priority INTEGER
);
CREATE TABLE RetirementSheetDetails (
  Id INTEGER PRIMARY KEY,
  RetirementsSheetID INTEGER NOT NULL REFERENCES RetirementsSheets(Id),
  TypeID INTEGER REFERENCES StaffTypes(Id),
  ProgramCategoryID INTEGER REFERENCES ProgramCategories(Id),
  Professional REAL, Technical REAL, Support REAL, TempSeasonal REAL
);

-- ReportSectionID: 1 Statistics, 2 Allocations, 3 Staffing, 4 Needs, 5 Training, 6 Retirements.
CREATE TABLE Justifications (
  Id TEXT PRIMARY KEY,
  ReportID INTEGER NOT NULL REFERENCES Reports(Id),
  ReportSectionID INTEGER NOT NULL,
  Item TEXT,
  Comment TEXT
);

-- The saved queries (Access stored queries): CommandType.StoredProcedure runs SqlText by Name.
-- Parameters are @p1, @p2, ... in the order the code binds them; updates take the Id first.
CREATE TABLE SavedQueries (Name TEXT PRIMARY KEY COLLATE NOCASE, SqlText TEXT NOT NULL);

INSERT INTO SavedQueries (Name, SqlText) VALUES
('GetRegionInfoList', 'SELECT Id, Code, Name FROM Regions ORDER BY Name'),
('GetAgencyListForRegionCode', 'SELECT Id, RegionCode, Code, Name FROM Agencies WHERE RegionCode = @p1 ORDER BY Name'),
('GetReservationListForAgencyCode', 'SELECT Id, AgencyCode, Code, Name FROM Reservations WHERE AgencyCode = @p1 ORDER BY Name'),
('GetAnalysisPeriodList', 'SELECT Id, ReportYear, DueDate FROM ReportPeriods ORDER BY ReportYear'),
-- A reservation's reports, latest period first.
('GetReportForReservation', 'SELECT r.Id, r.OrganizationID, r.PeriodID FROM Reports r
  JOIN ReportPeriods p ON p.Id = r.PeriodID WHERE r.OrganizationID = @p1 ORDER BY p.ReportYear DESC'),
('GetReportForReservationAndPeriod', 'SELECT Id, OrganizationID, PeriodID FROM Reports
  WHERE OrganizationID = @p1 AND PeriodID = @p2'),
-- The information of the reservation's report with the latest period.
('GetReportInformationForReservation', 'SELECT r.Id, r.OrganizationID, r.PeriodID, r.ContactName, r.Phone, r.Email,
  r.CompletedAsTeam, r.CompletionDate, r.TimeToComplete, r.Comments FROM Reports r
  JOIN ReportPeriods p ON p.Id = r.PeriodID WHERE r.OrganizationID = @p1 ORDER BY p.ReportYear DESC LIMIT 1'),
('UpdateReportInformation', 'UPDATE Reports SET ContactName = @p2, Phone = @p3, Email = @p4, CompletedAsTeam = @p5,
  CompletionDate = @p6, TimeToComplete = @p7, Comments = @p8 WHERE Id = @p1'),
('GetStatisticsSectionForReportID', 'SELECT * FROM StatisticsSections WHERE ReportID = @p1'),
('UpdateSectionStatistics', 'UPDATE StatisticsSections SET TribalTrustAcres = @p2, AllocatedTrustAcres = @p3,
  GovernmentAcres = @p4, CommercialTimberlandAcres = @p5, CommercialWoodlandAcres = @p6,
  HarvestAcres = @p7, ProtectionAcres = @p8, ReserveForestAcres = @p9,
  CommercialTimberlandVolume = @p10, CommercialWoodlandVolume = @p11, TimberlandAAC = @p12,
  WoodlandAAC = @p13, OfferedVolume = @p14, SoldVolume = @p15, HarvestedVolume = @p16,
  FreeUseVolume = @p17, SoldValue = @p18, HarvestValue = @p19, FreeUseValue = @p20,
  CordToBoardFeet = @p21, ThousandBoardFeetToTon = @p22, RoadConstructionMiles = @p23,
  RoadConstructionCost = @p24, RoadReconstructionMiles = @p25, RoadReconstructionCost = @p26,
  RoadMaintenanceMiles = @p27, RoadMaintenanceCost = @p28, PlantedAcres = @p29, ThinnedAcres = @p30,
  HazardReductionAcres = @p31, SalesSupervised = @p32, PaidPermits = @p33, FreeUseIssued = @p34,
  StandExams = @p35, ProcessingFacilityDistance = @p36, HauledToFacilities = @p37,
  ServiceAreaFacilities = @p38 WHERE Id = @p1'),
('GetAllocationsSectionForReportID', 'SELECT * FROM AllocationsSections WHERE ReportID = @p1'),
('UpdateSectionAllocations', 'UPDATE AllocationsSections SET TribalPriorityAllocation = @p2, CentralOperations = @p3,
  RegionalOperations = @p4, OtherRecurring = @p5, FMIPNonRecurring = @p6,
  DevelopmentNonRecurring = @p7, WoodlandNonRecurring = @p8, THINonRecurring = @p9,
  OtherNonRecurring = @p10, IRMP = @p11, ESA = @p12, FPM = @p13, PresidentPlan = @p14,
  OtherSpecial = @p15, FirePreparedness = @p16, FireHazardReduction = @p17,
  EmergencyStabilization = @p18, StumpageReinvestment = @p19, FMDEarned = @p20, FMDCarryover = @p21,
  ForestLandAssistance = @p22, InvestmentsSaleAppraisals = @p23, GrantsEndowments = @p24,
  EnterpriseContributions = @p25, ClaimSettlements = @p26, GamingContributions = @p27,
  ForestUseFees = @p28, OtherContributions = @p29, InKindLaborValue = @p30,
  InKindCapitalValue = @p31 WHERE Id = @p1'),
('GetStaffingSectionSheetForReportID', 'SELECT Id, ReportID FROM StaffingSheets WHERE ReportID = @p1'),
('GetStaffingSheetDetailsForSheetID', 'SELECT d.Id, d.StaffingSheetID, d.TypeID, d.SubFunctionID, t.TypeName,
  f.ProgramFunction, s.SubFunction, d.Professional, d.Technical, d.Support, d.TempSeasonal, d.Contractor
  FROM StaffingSheetDetails d LEFT JOIN StaffTypes t ON t.Id = d.TypeID
  LEFT JOIN SubFunctions s ON s.Id = d.SubFunctionID LEFT JOIN ProgramFunctions f ON f.Id = s.ProgramFunctionID
  WHERE d.StaffingSheetID = @p1 ORDER BY d.Id'),
('UpdateStaffingSheetDetail', 'UPDATE StaffingSheetDetails SET TypeID = @p2, SubFunctionID = @p3, Professional = @p4,
  Technical = @p5, Support = @p6, TempSeasonal = @p7, Contractor = @p8 WHERE Id = @p1'),
('GetNeedsSectionSheetForReportId', 'SELECT Id, ReportID FROM NeedsSheets WHERE ReportID = @p1'),
('GetNeedsSheetDetailsForSheetId', 'SELECT d.Id, d.NeedsSheetID, d.SubFunctionID, f.ProgramFunction, s.SubFunction,
  d.ProfessionalServices, d.Technical, d.Support, d.TempSeasonal, d.PersonalServices, d.ServiceContracts, d.Other,
  d.Priority FROM NeedsSheetDetails d LEFT JOIN SubFunctions s ON s.Id = d.SubFunctionID
  LEFT JOIN ProgramFunctions f ON f.Id = s.ProgramFunctionID WHERE d.NeedsSheetID = @p1 ORDER BY d.Id'),
('UpdateNeedsSheetDetail', 'UPDATE NeedsSheetDetails SET SubFunctionID = @p2, ProfessionalServices = @p3, Technical = @p4,
  Support = @p5, TempSeasonal = @p6, PersonalServices = @p7, ServiceContracts = @p8, Other = @p9, Priority = @p10
  WHERE Id = @p1'),
('GetTrainingSectionSheetForReportID', 'SELECT Id, ReportID FROM TrainingSheets WHERE ReportID = @p1'),
('GetTrainingSheetDetailsForSheetID', 'SELECT d.Id, d.TrainingSheetID, d.TypeID, d.ProgramCategoryID, t.TypeName,
  c.Category, d.Professional, d.Technical, d.Support, d.TempSeasonal, d.Priority FROM TrainingSheetDetails d
  LEFT JOIN StaffTypes t ON t.Id = d.TypeID LEFT JOIN ProgramCategories c ON c.Id = d.ProgramCategoryID
  WHERE d.TrainingSheetID = @p1 ORDER BY d.Id'),
('UpdateTrainingSheetDetail', 'UPDATE TrainingSheetDetails SET TypeID = @p2, ProgramCategoryID = @p3, Professional = @p4,
  Technical = @p5, Support = @p6, TempSeasonal = @p7, Priority = @p8 WHERE Id = @p1'),
('GetRetirementSectionSheetForReportID', 'SELECT Id, ReportID FROM RetirementsSheets WHERE ReportID = @p1'),
('GetRetirementSheetDetailsForSheetID', 'SELECT d.Id, d.RetirementsSheetID, d.TypeID, d.ProgramCategoryID, t.TypeName,
  c.Category, d.Professional, d.Technical, d.Support, d.TempSeasonal FROM RetirementSheetDetails d
  LEFT JOIN StaffTypes t ON t.Id = d.TypeID LEFT JOIN ProgramCategories c ON c.Id = d.ProgramCategoryID
  WHERE d.RetirementsSheetID = @p1 ORDER BY d.Id'),
('UpdateRetirementSheetDetail', 'UPDATE RetirementSheetDetails SET TypeID = @p2, ProgramCategoryID = @p3, Professional = @p4,
  Technical = @p5, Support = @p6, TempSeasonal = @p7 WHERE Id = @p1'),
('GetJustificationsForReportAndSection', 'SELECT Id, ReportID, ReportSectionID, Item, Comment FROM Justifications
  WHERE ReportID = @p1 AND ReportSectionID = @p2 ORDER BY rowid'),
('UpdateJustification', 'UPDATE Justifications SET ReportID = @p2, ReportSectionID = @p3, Item = @p4, Comment = @p5
  WHERE Id = @p1'),
('DeleteJustification', 'DELETE FROM Justifications WHERE Id = @p1'),
('AddJustificationForReportAndSection', 'INSERT INTO Justifications (Id, ReportID, ReportSectionID, Item, Comment)
  VALUES (@p1, @p2, @p3, @p4, @p5)');
