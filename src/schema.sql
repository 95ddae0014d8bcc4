-- Schema for SupplyOffice_IS (MySQL / MariaDB).
-- Every table and column the program's SQL names; the same file serves the local database
-- and the online one (the online server also gets the campus columns).
-- Load with:  mysql <database> < schema.sql   (safe to load more than once)
--
-- Column order matters where the code reads `Select *` by position:
--   tbl_items       0 stock_no, 1 items, 2 description, 4 unit, 5 reorder_qty
--                   (clsStock.SelectedStock, read in frmStockCard and frmNewProperty)
--   tbl_po_details  0 po_num, 1 del_date, 2 fund_cluster, 3 supplier, 4 req_office,
--                   5 req_officer, 8 iar_num, 9 or_num (frmNewDelivery, frmPODetails)
--   tbl_users       0 user_name, 1 user_created_at, 2 user_password, 3 user_roles (frmUsers)
--   tbl_supplier    0 name (frmNewDelivery, frmNewProperty and others read DisplaySupplier row(0))

CREATE TABLE IF NOT EXISTS tbl_items (
  stock_no VARCHAR(100),
  items VARCHAR(255),
  description TEXT,
  type VARCHAR(255),
  unit VARCHAR(50),
  reorder_qty INT DEFAULT 0,
  qty INT DEFAULT 0,
  amount DECIMAL(15,2),
  entity VARCHAR(255),
  property_no VARCHAR(100),
  po_num VARCHAR(100),
  remarks TEXT,
  is_deleted TINYINT(1) DEFAULT 0,
  campus VARCHAR(100),
  id INT AUTO_INCREMENT PRIMARY KEY
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- del_date is never NULL: a PO saved without a date (clsStock.ExportSuppliesDataToMySQL) holds
-- the zero date, which frmPODetails and frmNewDelivery test for before filling the date picker.
CREATE TABLE IF NOT EXISTS tbl_po_details (
  po_num VARCHAR(100),
  del_date DATETIME NOT NULL DEFAULT '0000-00-00 00:00:00',
  fund_cluster VARCHAR(100),
  supplier VARCHAR(255),
  req_office VARCHAR(255),
  req_officer VARCHAR(255),
  edited_by VARCHAR(255),
  is_online TINYINT(1) DEFAULT 0,
  iar_num VARCHAR(100),
  or_num VARCHAR(100),
  is_deleted TINYINT(1) DEFAULT 0,
  campus VARCHAR(100),
  id INT AUTO_INCREMENT PRIMARY KEY
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_stockcard (
  id INT AUTO_INCREMENT PRIMARY KEY,
  stock_no VARCHAR(100),
  `date` DATETIME,
  qty INT DEFAULT 0,
  bal_qty INT DEFAULT 0,
  po_num VARCHAR(100),
  ris VARCHAR(100),
  supplier VARCHAR(255),
  fund_cluster VARCHAR(100),
  unit_price DECIMAL(15,2),
  total_price DECIMAL(15,2),
  amount DECIMAL(15,2),
  remarks TEXT,
  edit_by VARCHAR(255),
  edit_date DATETIME DEFAULT CURRENT_TIMESTAMP ON UPDATE CURRENT_TIMESTAMP,
  is_deleted TINYINT(1) DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_ris (
  id INT AUTO_INCREMENT PRIMARY KEY,
  ris_no VARCHAR(100),
  `date` DATETIME,
  po VARCHAR(100),
  office VARCHAR(255),
  rc_code VARCHAR(100),
  approved_by VARCHAR(255),
  issued_by VARCHAR(255),
  received_by VARCHAR(255),
  remarks TEXT,
  last_edit_by VARCHAR(255),
  last_edited_by VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- stock_no is '' for a property that is not also a supply (the code tests stock_no = '').
CREATE TABLE IF NOT EXISTS tbl_property (
  id INT AUTO_INCREMENT PRIMARY KEY,
  property_no VARCHAR(100),
  stock_no VARCHAR(100) DEFAULT '',
  ppe VARCHAR(255),
  `desc` TEXT,
  add_desc TEXT,
  pro_type VARCHAR(255),
  date_acq DATETIME,
  unit VARCHAR(50),
  qty INT DEFAULT 0,
  amount DECIMAL(15,2),
  supplier VARCHAR(255),
  po_num VARCHAR(100),
  fund_cluster VARCHAR(100),
  entity VARCHAR(255),
  life_span VARCHAR(100),
  remarks TEXT,
  par_no VARCHAR(100),
  RLSDDP_no VARCHAR(100),
  ini_office VARCHAR(255),
  ini_officer VARCHAR(255),
  edited_by VARCHAR(255),
  is_online TINYINT(1) DEFAULT 0,
  is_deleted TINYINT(1) DEFAULT 0,
  campus VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- from_officer / to_officer hold an employee's tbl_emp.id in some statements and a name in
-- others, so they are text.
CREATE TABLE IF NOT EXISTS tbl_transfer (
  id INT AUTO_INCREMENT PRIMARY KEY,
  property_no VARCHAR(100),
  ptr_no VARCHAR(100),
  par_no VARCHAR(100),
  ris_no VARCHAR(100),
  `date` DATETIME,
  con_ppe VARCHAR(255),
  from_officer VARCHAR(255),
  to_officer VARCHAR(255),
  current_ao TINYINT(1),
  transfer_type VARCHAR(100),
  reason TEXT,
  issued_by VARCHAR(255),
  received_by VARCHAR(255),
  approved_by VARCHAR(255),
  qty INT DEFAULT 0,
  office VARCHAR(255),
  total_cost DECIMAL(15,2),
  remarks TEXT,
  fund_cluster VARCHAR(100),
  edited_by VARCHAR(255),
  edit_date DATETIME DEFAULT CURRENT_TIMESTAMP ON UPDATE CURRENT_TIMESTAMP
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_propertycard (
  id INT AUTO_INCREMENT PRIMARY KEY,
  property_no VARCHAR(100),
  items VARCHAR(255),
  description TEXT,
  stock_no VARCHAR(100),
  po_num VARCHAR(100),
  par_no VARCHAR(100),
  supplier VARCHAR(255),
  fund_cluster VARCHAR(100),
  date_acq DATETIME,
  qty INT DEFAULT 0,
  bal_qty INT DEFAULT 0,
  amount DECIMAL(15,2),
  remarks TEXT,
  is_deleted TINYINT(1) DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_aritems (
  id INT AUTO_INCREMENT PRIMARY KEY,
  ar_no VARCHAR(100),
  pro_no VARCHAR(100),
  property_no VARCHAR(100),
  fund_cluster VARCHAR(100),
  status TINYINT(1) DEFAULT 0,
  is_deleted TINYINT(1) DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_ardetails (
  id INT AUTO_INCREMENT PRIMARY KEY,
  ar_no VARCHAR(100),
  reason TEXT,
  date_returned DATE,
  office VARCHAR(255),
  `from` VARCHAR(255),
  status TINYINT(1) DEFAULT 0,
  is_deleted TINYINT(1) DEFAULT 0,
  last_edit VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_emp (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_number VARCHAR(100),
  emp_name VARCHAR(255),
  designation VARCHAR(255),
  office VARCHAR(255),
  is_deleted TINYINT(1) DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Report on lost, stolen, damaged or destroyed property (frmReportOnLSDDP, written through
-- clsUnserviceableProp.SaveRLSDDP / SaveItemsRLSDDP).
CREATE TABLE IF NOT EXISTS tbl_rlsddp (
  id INT AUTO_INCREMENT PRIMARY KEY,
  rlsddp_no VARCHAR(100),
  accountable_officer VARCHAR(255),
  office VARCHAR(255),
  par_no VARCHAR(100),
  date_submitted DATE,
  police_notified TINYINT(1) DEFAULT 0,
  police_station VARCHAR(255),
  police_date DATE,
  circumtances TEXT,
  status VARCHAR(50)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_rlsddp_details (
  id INT AUTO_INCREMENT PRIMARY KEY,
  rlsddp_no VARCHAR(100),
  property_no VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_lsddp (
  id INT AUTO_INCREMENT PRIMARY KEY,
  property_no VARCHAR(100),
  report_as VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- no is the classification code (text: the code strips characters from it); item_type is
-- 'Supply' or 'PPE'.
CREATE TABLE IF NOT EXISTS tbl_property_type (
  `no` VARCHAR(100),
  type VARCHAR(255),
  item_type VARCHAR(50),
  is_deleted TINYINT(1) DEFAULT 0,
  id INT AUTO_INCREMENT PRIMARY KEY
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_supply_type (
  id INT AUTO_INCREMENT PRIMARY KEY,
  type VARCHAR(255)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_office (
  `no` INT AUTO_INCREMENT PRIMARY KEY,
  division VARCHAR(255),
  office VARCHAR(255),
  is_deleted TINYINT(1) DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_supplier (
  name VARCHAR(255),
  address VARCHAR(255),
  `no` INT AUTO_INCREMENT PRIMARY KEY,
  tin VARCHAR(50),
  vat_type VARCHAR(50),
  contact VARCHAR(255),
  number VARCHAR(100),
  is_deleted TINYINT(1) DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- user_password holds the password base64-encoded (frmUsers decodes it for display).
-- The role column is user_roles (frmStockCard.UserRole); frmUsers' grid names it user_role.
CREATE TABLE IF NOT EXISTS tbl_users (
  user_name VARCHAR(100) NOT NULL PRIMARY KEY,
  user_created_at DATETIME DEFAULT CURRENT_TIMESTAMP,
  user_password VARCHAR(255),
  user_roles VARCHAR(50),
  emp_name VARCHAR(255),
  is_logged_in TINYINT(1) DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Offline queues for the online sync (clsStock.SaveTempItems / UpdateItemsOnline).
CREATE TABLE IF NOT EXISTS tbl_temp_items (
  id INT AUTO_INCREMENT PRIMARY KEY,
  stock_no VARCHAR(100),
  qty INT DEFAULT 0,
  operation VARCHAR(20),
  `date` DATETIME DEFAULT CURRENT_TIMESTAMP
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tbl_temp_property (
  id INT AUTO_INCREMENT PRIMARY KEY,
  property_no VARCHAR(100)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The first Administrator account: user name admin, password admin123 (base64 below).
INSERT IGNORE INTO tbl_users (user_name, user_password, user_roles)
VALUES ('admin', 'YWRtaW4xMjM=', 'Administrator');
