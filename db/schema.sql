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

CREATE TABLE IF NOT EXISTS ax_pricelist (
  plid INT AUTO_INCREMENT PRIMARY KEY,
  plname VARCHAR(100) NOT NULL,
  caneditdisc VARCHAR(1) NOT NULL DEFAULT 'F',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT ''
);

-- legacysource 'SCUTOPOSOUTLET' with legacyid/code/name links a customer to a POS outlet.
CREATE TABLE IF NOT EXISTS ax_customer (
  custid INT AUTO_INCREMENT PRIMARY KEY,
  custcode VARCHAR(50) NOT NULL DEFAULT '',
  custname VARCHAR(200) NOT NULL,
  custtypeid VARCHAR(20) NOT NULL DEFAULT '',
  custtypename VARCHAR(100) NOT NULL DEFAULT '',
  plid VARCHAR(20) NOT NULL DEFAULT '',
  plname VARCHAR(100) NOT NULL DEFAULT '',
  custpaymenttype VARCHAR(20) NOT NULL DEFAULT '',
  custplafon DECIMAL(18,2) NOT NULL DEFAULT 0,
  custcategory VARCHAR(100) NOT NULL DEFAULT '',
  custemail VARCHAR(200) NOT NULL DEFAULT '',
  custphone VARCHAR(50) NOT NULL DEFAULT '',
  addrtoname VARCHAR(200) NOT NULL DEFAULT '',
  addrtoaddress VARCHAR(500) NOT NULL DEFAULT '',
  invtoname VARCHAR(200) NOT NULL DEFAULT '',
  invtoaddress VARCHAR(500) NOT NULL DEFAULT '',
  invtononpwp VARCHAR(50) NOT NULL DEFAULT '',
  invtonoktp VARCHAR(50) NOT NULL DEFAULT '',
  legacysource VARCHAR(50) NOT NULL DEFAULT '',
  legacyid VARCHAR(50) NOT NULL DEFAULT '',
  legacycode VARCHAR(50) NOT NULL DEFAULT '',
  legacyname VARCHAR(200) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS ax_product (
  prodid INT AUTO_INCREMENT PRIMARY KEY,
  prodname VARCHAR(200) NOT NULL,
  produnit VARCHAR(20) NOT NULL DEFAULT '',
  prodcategory VARCHAR(100) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS ax_productset (
  prodsetid INT AUTO_INCREMENT PRIMARY KEY,
  prodsetname VARCHAR(200) NOT NULL,
  prodcategory VARCHAR(100) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT ''
);

-- The components of a set: qty of the product in one set.
CREATE TABLE IF NOT EXISTS ax_productset_detail (
  id INT AUTO_INCREMENT PRIMARY KEY,
  prodsetid INT NOT NULL,
  prodid INT NOT NULL,
  prodname VARCHAR(200) NOT NULL DEFAULT '',
  qty DECIMAL(18,2) NOT NULL DEFAULT 0,
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT ''
);

-- A product's (pltype PRODUCT, prodid) or set's (pltype SET, prodsetid) row in a price list.
CREATE TABLE IF NOT EXISTS pl_pricelist (
  id INT AUTO_INCREMENT PRIMARY KEY,
  plid INT NOT NULL,
  plcode VARCHAR(100) NOT NULL DEFAULT '',
  plname VARCHAR(100) NOT NULL DEFAULT '',
  pltype VARCHAR(10) NOT NULL,
  prodid INT NOT NULL DEFAULT 0,
  prodname VARCHAR(200) NOT NULL DEFAULT '',
  prodsetid INT NOT NULL DEFAULT 0,
  prodsetname VARCHAR(200) NOT NULL DEFAULT '',
  defprice DECIMAL(18,2) NOT NULL DEFAULT 0,
  defdiscp DECIMAL(5,2) NOT NULL DEFAULT 0,
  defdiscn DECIMAL(18,2) NOT NULL DEFAULT 0,
  isactive VARCHAR(1) NOT NULL DEFAULT 'T',
  isgetbp VARCHAR(1) NOT NULL DEFAULT 'F',
  percentagebp DECIMAL(5,2) NOT NULL DEFAULT 0,
  prodmultiplier INT NOT NULL DEFAULT 1,
  prodbuywith VARCHAR(100) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT ''
);

-- invoicestatus 'DONE' once an invoice is made of the order; status 'D' when cancelled.
CREATE TABLE IF NOT EXISTS cy_order (
  orderid INT AUTO_INCREMENT PRIMARY KEY,
  ordercode VARCHAR(50) NOT NULL DEFAULT '',
  orderdate DATETIME NULL,
  custtypeid VARCHAR(20) NOT NULL DEFAULT '',
  custtypename VARCHAR(100) NOT NULL DEFAULT '',
  plid VARCHAR(20) NOT NULL DEFAULT '',
  plname VARCHAR(100) NOT NULL DEFAULT '',
  custid VARCHAR(20) NOT NULL DEFAULT '',
  custname VARCHAR(200) NOT NULL DEFAULT '',
  orderfrom VARCHAR(50) NOT NULL DEFAULT '',
  orderremarks VARCHAR(500) NOT NULL DEFAULT '',
  orderpayment VARCHAR(20) NOT NULL DEFAULT '',
  discinvoice DECIMAL(18,2) NOT NULL DEFAULT 0,
  reqid INT NOT NULL DEFAULT 0,
  invoicestatus VARCHAR(10) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT ''
);

-- prodtype PRODUCT or SET; a SET line's components follow as DETAILSET lines.
CREATE TABLE IF NOT EXISTS cy_orderdetail (
  id INT AUTO_INCREMENT PRIMARY KEY,
  orderid INT NOT NULL,
  prodtype VARCHAR(10) NOT NULL,
  prodid INT NOT NULL DEFAULT 0,
  prodname VARCHAR(200) NOT NULL DEFAULT '',
  prodsetid INT NOT NULL DEFAULT 0,
  prodsetname VARCHAR(200) NOT NULL DEFAULT '',
  qtyorder DECIMAL(18,2) NOT NULL DEFAULT 0,
  price DECIMAL(18,2) NOT NULL DEFAULT 0,
  discp DECIMAL(5,2) NOT NULL DEFAULT 0,
  discn DECIMAL(18,2) NOT NULL DEFAULT 0,
  plid VARCHAR(20) NOT NULL DEFAULT '',
  plname VARCHAR(100) NOT NULL DEFAULT '',
  bppercentage DECIMAL(5,2) NOT NULL DEFAULT 0,
  prodbuywith VARCHAR(100) NOT NULL DEFAULT '',
  produnit VARCHAR(20) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT ''
);

-- takeorderstatus 'DONE' lets the order be invoiced; packingstatus 'DONE' once it is sent.
-- The dates are the zero date until then (FTransactionAdd reads an unpacked order's row, which
-- must not be all blank: the API's answer for no rows is one blank row).
CREATE TABLE IF NOT EXISTS cy_orderstatus (
  id INT AUTO_INCREMENT PRIMARY KEY,
  orderid INT NOT NULL,
  takeorderstatus VARCHAR(10) NOT NULL DEFAULT '',
  takeorderdate DATETIME NOT NULL DEFAULT '0000-00-00 00:00:00',
  takeordername VARCHAR(50) NOT NULL DEFAULT '',
  packingstatus VARCHAR(10) NOT NULL DEFAULT '',
  packingdate DATETIME NOT NULL DEFAULT '0000-00-00 00:00:00',
  packingname VARCHAR(50) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT ''
);

-- Orders kept for office approval: reqstatus '' while waiting, then APPROVED or REJECTED.
CREATE TABLE IF NOT EXISTS cy_orderreq (
  reqid INT AUTO_INCREMENT PRIMARY KEY,
  reqdate DATETIME NULL,
  custtypeid VARCHAR(20) NOT NULL DEFAULT '',
  custtypename VARCHAR(100) NOT NULL DEFAULT '',
  plid VARCHAR(20) NOT NULL DEFAULT '',
  plname VARCHAR(100) NOT NULL DEFAULT '',
  custid VARCHAR(20) NOT NULL DEFAULT '',
  custname VARCHAR(200) NOT NULL DEFAULT '',
  orderfrom VARCHAR(50) NOT NULL DEFAULT '',
  orderremarks VARCHAR(500) NOT NULL DEFAULT '',
  orderpayment VARCHAR(20) NOT NULL DEFAULT '',
  reqremarks VARCHAR(500) NOT NULL DEFAULT '',
  reqstatus VARCHAR(10) NOT NULL DEFAULT '',
  orderid INT NOT NULL DEFAULT 0,
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT '',
  lastmoddate DATETIME NULL,
  lastmodname VARCHAR(50) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS cy_orderreqdetail (
  id INT AUTO_INCREMENT PRIMARY KEY,
  reqid INT NOT NULL,
  prodtype VARCHAR(10) NOT NULL,
  prodid INT NOT NULL DEFAULT 0,
  prodname VARCHAR(200) NOT NULL DEFAULT '',
  prodsetid INT NOT NULL DEFAULT 0,
  prodsetname VARCHAR(200) NOT NULL DEFAULT '',
  qty DECIMAL(18,2) NOT NULL DEFAULT 0,
  price DECIMAL(18,2) NOT NULL DEFAULT 0,
  discp DECIMAL(5,2) NOT NULL DEFAULT 0,
  discn DECIMAL(18,2) NOT NULL DEFAULT 0,
  produnit VARCHAR(20) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT ''
);

-- Order templates: slots 1-5 per user, customer and price list (FOrderAdd); prodplid is the
-- pl_pricelist row, qty counts multiples of its prodmultiplier (as AddProductData takes it).
CREATE TABLE IF NOT EXISTS x_templateorder (
  id INT AUTO_INCREMENT PRIMARY KEY,
  tempnumber VARCHAR(5) NOT NULL,
  username VARCHAR(50) NOT NULL,
  custid VARCHAR(20) NOT NULL,
  plid VARCHAR(20) NOT NULL,
  prodplid VARCHAR(20) NOT NULL,
  prodtype VARCHAR(10) NOT NULL,
  prodid VARCHAR(20) NOT NULL,
  qty DECIMAL(18,2) NOT NULL DEFAULT 0,
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT ''
);

-- Invoices. paymentstatus 'PAID' once the payment is confirmed.
CREATE TABLE IF NOT EXISTS cy_transaction (
  transid INT AUTO_INCREMENT PRIMARY KEY,
  transcode VARCHAR(50) NOT NULL DEFAULT '',
  transdate DATETIME NULL,
  orderid INT NOT NULL DEFAULT 0,
  ordercode VARCHAR(50) NOT NULL DEFAULT '',
  custid VARCHAR(20) NOT NULL DEFAULT '',
  custname VARCHAR(200) NOT NULL DEFAULT '',
  custtypeid VARCHAR(20) NOT NULL DEFAULT '',
  custtypename VARCHAR(100) NOT NULL DEFAULT '',
  custcategory VARCHAR(100) NOT NULL DEFAULT '',
  plid VARCHAR(20) NOT NULL DEFAULT '',
  plname VARCHAR(100) NOT NULL DEFAULT '',
  orderpayment VARCHAR(20) NOT NULL DEFAULT '',
  orderremarks VARCHAR(500) NOT NULL DEFAULT '',
  addrtoname VARCHAR(200) NOT NULL DEFAULT '',
  addrtoaddress VARCHAR(500) NOT NULL DEFAULT '',
  invoicetoname VARCHAR(200) NOT NULL DEFAULT '',
  invoicetoaddress VARCHAR(500) NOT NULL DEFAULT '',
  invoicetonoktp VARCHAR(50) NOT NULL DEFAULT '',
  invoicetonpwp VARCHAR(50) NOT NULL DEFAULT '',
  transremarks VARCHAR(500) NOT NULL DEFAULT '',
  deliverywith VARCHAR(100) NOT NULL DEFAULT '',
  deliveryfee DECIMAL(18,2) NOT NULL DEFAULT 0,
  discinvoice DECIMAL(18,2) NOT NULL DEFAULT 0,
  isneworder VARCHAR(1) NOT NULL DEFAULT 'F',
  subtotal DECIMAL(18,2) NOT NULL DEFAULT 0,
  taxinvoice DECIMAL(5,2) NOT NULL DEFAULT 0,
  taxamount DECIMAL(18,2) NOT NULL DEFAULT 0,
  grandtotal DECIMAL(18,2) NOT NULL DEFAULT 0,
  paymentstatus VARCHAR(10) NOT NULL DEFAULT '',
  paymentdate DATETIME NULL,
  paymentname VARCHAR(50) NOT NULL DEFAULT '',
  legacysource VARCHAR(50) NOT NULL DEFAULT '',
  legacyid VARCHAR(50) NOT NULL DEFAULT '',
  legacycode VARCHAR(50) NOT NULL DEFAULT '',
  legacyname VARCHAR(200) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT ''
);

-- Invoice lines; bpamount is the promotion budget a line earns (bppercentage of its value).
CREATE TABLE IF NOT EXISTS cy_transactiondetail (
  id INT AUTO_INCREMENT PRIMARY KEY,
  transid INT NOT NULL,
  prodtranstype VARCHAR(10) NOT NULL,
  prodid INT NOT NULL DEFAULT 0,
  prodname VARCHAR(200) NOT NULL DEFAULT '',
  prodsetid INT NOT NULL DEFAULT 0,
  prodsetname VARCHAR(200) NOT NULL DEFAULT '',
  prodcategory VARCHAR(100) NOT NULL DEFAULT '',
  qtytrans DECIMAL(18,2) NOT NULL DEFAULT 0,
  price DECIMAL(18,2) NOT NULL DEFAULT 0,
  discp DECIMAL(5,2) NOT NULL DEFAULT 0,
  discn DECIMAL(18,2) NOT NULL DEFAULT 0,
  subtotal DECIMAL(18,2) NOT NULL DEFAULT 0,
  bppercentage DECIMAL(5,2) NOT NULL DEFAULT 0,
  bpamount DECIMAL(18,2) NOT NULL DEFAULT 0,
  prodbuywith VARCHAR(100) NOT NULL DEFAULT '',
  produnit VARCHAR(20) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT ''
);

-- Stock documents: stocktype IN or OUT.
CREATE TABLE IF NOT EXISTS sx_stock (
  stockid INT AUTO_INCREMENT PRIMARY KEY,
  stockcode VARCHAR(50) NOT NULL DEFAULT '',
  stocktype VARCHAR(5) NOT NULL,
  stockdate DATETIME NULL,
  remarks VARCHAR(500) NOT NULL DEFAULT '',
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS sx_stockdetail (
  id INT AUTO_INCREMENT PRIMARY KEY,
  stockid INT NOT NULL,
  prodid INT NOT NULL,
  prodname VARCHAR(200) NOT NULL DEFAULT '',
  qty DECIMAL(18,2) NOT NULL DEFAULT 0,
  status VARCHAR(1) NOT NULL DEFAULT ''
);

-- Promotion budget claims (CLAIM, a positive amount taken) and adjustments (ADJUST, plus or minus).
CREATE TABLE IF NOT EXISTS bp_transaction (
  id INT AUTO_INCREMENT PRIMARY KEY,
  custid VARCHAR(20) NOT NULL,
  custname VARCHAR(200) NOT NULL DEFAULT '',
  bptype VARCHAR(10) NOT NULL,
  prodcategory VARCHAR(100) NOT NULL DEFAULT '',
  amount DECIMAL(18,2) NOT NULL DEFAULT 0,
  remarks VARCHAR(500) NOT NULL DEFAULT '',
  bpdate DATETIME NULL,
  status VARCHAR(1) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT ''
);

-- POS side (served on the POS path): outlets and the delivery orders forwarded to them.
CREATE TABLE IF NOT EXISTS pos_outlet (
  outletid INT AUTO_INCREMENT PRIMARY KEY,
  outletcode VARCHAR(50) NOT NULL,
  outletname VARCHAR(200) NOT NULL,
  status VARCHAR(1) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS bx_delivorder (
  delivorderid INT AUTO_INCREMENT PRIMARY KEY,
  orderid VARCHAR(20) NOT NULL DEFAULT '',
  ordercode VARCHAR(50) NOT NULL DEFAULT '',
  outletid VARCHAR(50) NOT NULL DEFAULT '',
  outletname VARCHAR(200) NOT NULL DEFAULT '',
  createddate DATETIME NULL,
  createdname VARCHAR(50) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS bx_delivorderdetail (
  id INT AUTO_INCREMENT PRIMARY KEY,
  delivorderid INT NOT NULL,
  prodtranstype VARCHAR(10) NOT NULL,
  prodid VARCHAR(20) NOT NULL DEFAULT '',
  prodname VARCHAR(200) NOT NULL DEFAULT '',
  prodsetid VARCHAR(20) NOT NULL DEFAULT '',
  prodsetname VARCHAR(200) NOT NULL DEFAULT '',
  qty DECIMAL(18,2) NOT NULL DEFAULT 0
);

-- Stock on hand per product: stock in, less stock out, less what invoices took (a set line
-- through its components).
CREATE OR REPLACE VIEW v_stockmove AS
SELECT p.prodid, p.prodname, p.produnit, p.prodcategory,
  IFNULL((SELECT SUM(d.qty) FROM sx_stock s JOIN sx_stockdetail d ON d.stockid = s.stockid
          WHERE s.stocktype = 'IN' AND s.status = '' AND d.status = '' AND d.prodid = p.prodid), 0) AS qtyin,
  IFNULL((SELECT SUM(d.qty) FROM sx_stock s JOIN sx_stockdetail d ON d.stockid = s.stockid
          WHERE s.stocktype = 'OUT' AND s.status = '' AND d.status = '' AND d.prodid = p.prodid), 0) AS qtyout,
  IFNULL((SELECT SUM(t.qtytrans) FROM cy_transaction h JOIN cy_transactiondetail t ON t.transid = h.transid
          WHERE h.status = '' AND t.status = '' AND t.prodtranstype = 'PRODUCT' AND t.prodid = p.prodid), 0)
  + IFNULL((SELECT SUM(t.qtytrans * c.qty) FROM cy_transaction h JOIN cy_transactiondetail t ON t.transid = h.transid
          JOIN ax_productset_detail c ON c.prodsetid = t.prodsetid AND c.status = ''
          WHERE h.status = '' AND t.status = '' AND t.prodtranstype = 'SET' AND c.prodid = p.prodid), 0) AS qtysold
FROM ax_product p WHERE p.status = '';

CREATE OR REPLACE VIEW v_stockonhand AS
SELECT prodid, prodname, produnit, prodcategory, qtyin, qtyout, qtysold, qtyin - qtyout - qtysold AS qtyonhand
FROM v_stockmove;
