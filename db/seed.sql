-- The least a fresh install needs: one administrator (admin / admin: password boxes upper-case what is typed) and the settings row.
INSERT INTO u_user (username, userpwd, userfirstname, userright, usertype, status, createddate, createdname)
SELECT 'admin', SHA2('ADMIN', 256), 'Administrator', CONCAT('1', REPEAT('0', 150)), '', '', NOW(), 'setup'
FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM u_user WHERE username = 'admin' AND status = '');

INSERT INTO x_settings (tax, companyname, companyaddress, invoicefooter, smtphost, smtpport, smtpfrom)
SELECT 11, 'SYVILOR', '-', 'Terima kasih', '127.0.0.1', 2525, 'invoice@localhost'
FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM x_settings);
