-- The tables the program's SQL runs on (MariaDB). The client reads every value as text.

CREATE TABLE IF NOT EXISTS u_user (
  userid INT AUTO_INCREMENT PRIMARY KEY,
  username VARCHAR(50) NOT NULL,
  userpwd VARCHAR(128) NOT NULL DEFAULT '',
  userfirstname VARCHAR(100) NOT NULL DEFAULT '',
  userright VARCHAR(200) NOT NULL DEFAULT '',
  usertype VARCHAR(100) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT '',
  KEY (username)
);

-- Failed API calls, written by MConnJSON.JsonExecute.
CREATE TABLE IF NOT EXISTS ztrycatch (
  id INT AUTO_INCREMENT PRIMARY KEY,
  apiname TEXT,
  content MEDIUMTEXT,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  createddate TIMESTAMP NOT NULL DEFAULT CURRENT_TIMESTAMP
);

-- The one settings row: tax, the company on invoices and the mail server for invoice mail.
CREATE TABLE IF NOT EXISTS x_settings (
  settingid INT AUTO_INCREMENT PRIMARY KEY,
  tax DECIMAL(5,2) NOT NULL DEFAULT 11,
  companyname VARCHAR(200) NOT NULL DEFAULT '',
  companyaddress VARCHAR(500) NOT NULL DEFAULT '',
  invoicefooter VARCHAR(500) NOT NULL DEFAULT '',
  smtphost VARCHAR(200) NOT NULL DEFAULT '127.0.0.1',
  smtpport INT NOT NULL DEFAULT 2525,
  smtpfrom VARCHAR(200) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS ax_customertype (
  custtypeid INT AUTO_INCREMENT PRIMARY KEY,
  custtypename VARCHAR(100) NOT NULL,
  defpricelistid VARCHAR(20) NOT NULL DEFAULT '',
  defpricelistname VARCHAR(100) NOT NULL DEFAULT '',
  defpaymenttype VARCHAR(20) NOT NULL DEFAULT '',
  defplafon DECIMAL(18,2) NOT NULL DEFAULT 0,
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT ''
);
