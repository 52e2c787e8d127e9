-- Tables of the Admin pages, for PostgreSQL.

CREATE TABLE ApplicationDetails (
	ApplicationID serial PRIMARY KEY,
	Tittle_AR varchar(255),
	Tittle_EN varchar(255),
	TabName_AR varchar(255),
	TabName_EN varchar(255),
	Photo varchar(255), -- file name in the upload folder
	PhotoCaption_AR varchar(255),
	PhotoCaption_EN varchar(255),
	Description_AR text,
	Description_EN text,
	Sort integer,
	Show integer, -- 1 shown, 0 not
	UserID_Add integer,
	Date_Add timestamp,
	UserID_Edit integer,
	Date_Edit timestamp
);

-- Rows of the custom view Cus_View_CompanyApplicationServices
CREATE TABLE CompanyApplicationServices (
	CompanyID integer NOT NULL,
	ApplicationID integer NOT NULL,
	ApplicationServiceID integer NOT NULL,
	FromDate date,
	ToDate date,
	IsActive integer, -- 1 active, 0 not
	IsPaid integer -- 1 paid, 0 not
);
