-- The report procedures the screens call (`call report_...`). Every value comes in as an
-- argument; '' for a type, category or price list means all. Dates are the screens' bounds
-- ('yyyy-MM-dd 00:00:00' to 'yyyy-MM-dd 23:59:59'). Active rows only (status '').

DELIMITER //

-- FReportCustomer: the customers of a type ('' all) whose name or code holds the keyword.
DROP PROCEDURE IF EXISTS report_customer //
CREATE PROCEDURE report_customer(IN vtype VARCHAR(100), IN vkeyword VARCHAR(200))
BEGIN
  SELECT custcode, custname, custtypename, custcategory, plname, custpaymenttype, custplafon,
         custphone, custemail, addrtoaddress
    FROM ax_customer
   WHERE status = '' AND (vtype = '' OR custtypename = vtype)
     AND (custname LIKE CONCAT('%', vkeyword, '%') OR custcode LIKE CONCAT('%', vkeyword, '%'))
   ORDER BY custtypename, custname;
END //

-- FReportTrans: DETAIL gives an invoice's lines, all lines of an invoice next to each other
-- (the CSV writes the totals on its first line); SUMMARY gives one row per customer, grandtotal
-- being subtotal + tax (the CSV's SUBTOTAL+PPN) and delivfee apart.
DROP PROCEDURE IF EXISTS report_trans //
CREATE PROCEDURE report_trans(IN vrep VARCHAR(20), IN vtype VARCHAR(100), IN vcategory VARCHAR(100),
                              IN vkeyword VARCHAR(200), IN vfrom DATETIME, IN vto DATETIME)
BEGIN
  IF vrep = 'DETAIL' THEN
    SELECT h.transid, h.transcode, h.isneworder, h.transdate, h.custname, h.custtypename, h.custcategory,
           h.orderpayment, h.orderremarks, h.transremarks, h.subtotal, h.deliveryfee AS delivfee,
           h.taxamount, h.grandtotal, IF(d.prodtranstype = 'SET', d.prodsetname, d.prodname) AS prodname,
           d.qtytrans AS qty, d.produnit, d.price, d.discp, d.subtotal AS subtotalitem
      FROM cy_transaction h JOIN cy_transactiondetail d ON d.transid = h.transid
     WHERE h.status = '' AND d.status = '' AND d.prodtranstype IN ('PRODUCT', 'SET')
       AND (vtype = '' OR h.custtypename = vtype) AND (vcategory = '' OR h.custcategory = vcategory)
       AND h.custname LIKE CONCAT('%', vkeyword, '%') AND h.transdate BETWEEN vfrom AND vto
     ORDER BY h.transdate, h.transid, d.id;
  ELSE
    SELECT h.custname, h.custtypename, h.custcategory, SUM(h.subtotal) AS subtotal,
           SUM(h.taxamount) AS taxamount, SUM(h.subtotal + h.taxamount) AS grandtotal,
           SUM(h.deliveryfee) AS delivfee
      FROM cy_transaction h
     WHERE h.status = ''
       AND (vtype = '' OR h.custtypename = vtype) AND (vcategory = '' OR h.custcategory = vcategory)
       AND h.custname LIKE CONCAT('%', vkeyword, '%') AND h.transdate BETWEEN vfrom AND vto
     GROUP BY h.custid, h.custname, h.custtypename, h.custcategory
     ORDER BY h.custtypename, h.custname;
  END IF;
END //

-- FReportTrans's rekap: the period's invoiced value before tax per customer type and customer.
DROP PROCEDURE IF EXISTS report_trans_rekap //
CREATE PROCEDURE report_trans_rekap(IN vfrom DATETIME, IN vto DATETIME)
BEGIN
  SELECT custtypename, custname, COUNT(*) AS invoices, SUM(subtotal) AS subtotalbfrtax,
         SUM(taxamount) AS taxamount, SUM(grandtotal) AS grandtotal
    FROM cy_transaction
   WHERE status = '' AND transdate BETWEEN vfrom AND vto
   GROUP BY custtypename, custid, custname
   ORDER BY custtypename, custname;
END //

-- FReportBudgetPromosi: the promotion budget as FPromotionalBudget counts it: earned by active
-- invoice lines (bpamount), claimed (CLAIM) and adjusted (ADJUST) in bp_transaction, per product
-- category. DETAIL lists the period's movements, SUMMARY sums the period per customer and
-- category, SISASALDO sums all of them (its dates are not read).
DROP PROCEDURE IF EXISTS report_bp //
CREATE PROCEDURE report_bp(IN vrep VARCHAR(20), IN vcategory VARCHAR(100), IN vkeyword VARCHAR(200),
                           IN vfrom DATETIME, IN vto DATETIME)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tmp_report_bp;
  CREATE TEMPORARY TABLE tmp_report_bp AS
  SELECT x.bpdate, c.custname, c.custtypename, x.prodcategory, x.bptype, x.transcode, x.remarks,
         x.earned, x.claimed, x.adjusted
    FROM (SELECT h.transdate AS bpdate, h.custid, t.prodcategory, 'INVOICE' AS bptype, h.transcode,
                 IF(t.prodtranstype = 'SET', t.prodsetname, t.prodname) AS remarks,
                 t.bpamount AS earned, 0 AS claimed, 0 AS adjusted
            FROM cy_transaction h JOIN cy_transactiondetail t ON t.transid = h.transid
           WHERE h.status = '' AND t.status = '' AND t.bpamount <> 0
          UNION ALL
          SELECT bpdate, custid, prodcategory, bptype, '', remarks, 0,
                 IF(bptype = 'CLAIM', amount, 0), IF(bptype = 'ADJUST', amount, 0)
            FROM bp_transaction WHERE status = '') x
    JOIN ax_customer c ON c.custid = x.custid
   WHERE (vcategory = '' OR x.prodcategory = vcategory) AND c.custname LIKE CONCAT('%', vkeyword, '%')
     AND (vrep = 'SISASALDO' OR x.bpdate BETWEEN vfrom AND vto);
  IF vrep = 'DETAIL' THEN
    SELECT * FROM tmp_report_bp ORDER BY custname, prodcategory, bpdate;
  ELSE
    SELECT custname, custtypename, prodcategory, SUM(earned) AS earned, SUM(claimed) AS claimed,
           SUM(adjusted) AS adjusted, SUM(earned - claimed + adjusted) AS balance
      FROM tmp_report_bp GROUP BY custname, custtypename, prodcategory ORDER BY custname, prodcategory;
  END IF;
  DROP TEMPORARY TABLE tmp_report_bp;
END //

-- FReportPricelist: the items of a price list ('' all) with their prices.
DROP PROCEDURE IF EXISTS report_pricelist //
CREATE PROCEDURE report_pricelist(IN vplname VARCHAR(100), IN vkeyword VARCHAR(200))
BEGIN
  SELECT a.plname, p.pltype, IF(p.pltype = 'SET', p.prodsetname, p.prodname) AS prodname, p.defprice,
         p.defdiscp, p.defdiscn, IF(p.isactive = 'T', 'AKTIF', 'TIDAK AKTIF') AS isactive, p.percentagebp
    FROM pl_pricelist p JOIN ax_pricelist a ON a.plid = p.plid
   WHERE p.status = '' AND a.status = '' AND (vplname = '' OR a.plname = vplname)
  HAVING prodname LIKE CONCAT('%', vkeyword, '%')
   ORDER BY a.plname, p.pltype, prodname;
END //

-- FReportOrder: the lines of the period's orders that are not cancelled, like report_trans DETAIL.
DROP PROCEDURE IF EXISTS report_order //
CREATE PROCEDURE report_order(IN vtype VARCHAR(100), IN vcategory VARCHAR(100), IN vkeyword VARCHAR(200),
                              IN vfrom DATETIME, IN vto DATETIME)
BEGIN
  SELECT o.orderid, o.ordercode, o.orderdate, o.custname, o.custtypename, IFNULL(c.custcategory, '') AS custcategory,
         o.orderpayment, o.orderremarks, o.invoicestatus,
         IF(d.prodtype = 'SET', d.prodsetname, d.prodname) AS prodname, d.qtyorder AS qty, d.produnit,
         d.price, d.discp, d.discn, ROUND((d.price - d.price * d.discp / 100 - d.discn) * d.qtyorder, 2) AS subtotalitem
    FROM cy_order o JOIN cy_orderdetail d ON d.orderid = o.orderid
    LEFT JOIN ax_customer c ON c.custid = o.custid
   WHERE o.status = '' AND d.status = '' AND d.prodtype IN ('PRODUCT', 'SET')
     AND (vtype = '' OR o.custtypename = vtype) AND (vcategory = '' OR c.custcategory = vcategory)
     AND o.custname LIKE CONCAT('%', vkeyword, '%') AND o.orderdate BETWEEN vfrom AND vto
   ORDER BY o.orderdate, o.orderid, d.id;
END //

-- FReportPiutang: the unpaid active invoices (paymentstatus '') per customer, age in days.
DROP PROCEDURE IF EXISTS report_piutang //
CREATE PROCEDURE report_piutang(IN vtype VARCHAR(100), IN vkeyword VARCHAR(200))
BEGIN
  SELECT custname, custtypename, transcode, transdate, orderpayment, grandtotal,
         DATEDIFF(NOW(), transdate) AS age
    FROM cy_transaction
   WHERE status = '' AND paymentstatus = '' AND (vtype = '' OR custtypename = vtype)
     AND custname LIKE CONCAT('%', vkeyword, '%')
   ORDER BY custname, transdate;
END //

-- FReportStock: each product's stock in and out (sx_stock) in the period and its stock on hand
-- now (v_stockonhand, as FStockCheck shows it).
DROP PROCEDURE IF EXISTS report_stock //
CREATE PROCEDURE report_stock(IN vcategory VARCHAR(100), IN vkeyword VARCHAR(200), IN vfrom DATETIME, IN vto DATETIME)
BEGIN
  SELECT v.prodname, v.produnit, v.prodcategory,
         IFNULL(SUM(IF(s.stocktype = 'IN', d.qty, 0)), 0) AS qtyin,
         IFNULL(SUM(IF(s.stocktype = 'OUT', d.qty, 0)), 0) AS qtyout, v.qtyonhand
    FROM v_stockonhand v
    LEFT JOIN sx_stockdetail d ON d.prodid = v.prodid AND d.status = ''
    LEFT JOIN sx_stock s ON s.stockid = d.stockid AND s.status = '' AND s.stockdate BETWEEN vfrom AND vto
   WHERE (vcategory = '' OR v.prodcategory = vcategory) AND v.prodname LIKE CONCAT('%', vkeyword, '%')
   GROUP BY v.prodid, v.prodname, v.produnit, v.prodcategory, v.qtyonhand
   ORDER BY v.prodname;
END //

-- FReportPerformance: the period's invoices per customer: their count, quantity and value.
DROP PROCEDURE IF EXISTS report_performance //
CREATE PROCEDURE report_performance(IN vtype VARCHAR(100), IN vfrom DATETIME, IN vto DATETIME)
BEGIN
  SELECT h.custname, h.custtypename, COUNT(DISTINCT h.transid) AS invoices, SUM(d.qtytrans) AS qty,
         SUM(d.subtotal) AS total
    FROM cy_transaction h JOIN cy_transactiondetail d ON d.transid = h.transid
   WHERE h.status = '' AND d.status = '' AND d.prodtranstype IN ('PRODUCT', 'SET')
     AND (vtype = '' OR h.custtypename = vtype) AND h.transdate BETWEEN vfrom AND vto
   GROUP BY h.custid, h.custname, h.custtypename
   ORDER BY total DESC;
END //

DELIMITER ;
