-- Sample rows for trying the screen on SQLite; the dates lie in the last days before today.
insert into glbranches values (1, 'Head Office'), (2, 'City Branch');
insert into glsalesunits values (1, 'RT', 'Retail'), (2, 'WS', 'Wholesale');
insert into glaccts values (1, 'C001', 'Alpha Traders'), (1, 'C002', 'Beta Stores'), (2, 'C003', 'Gamma Mart');
insert into icitems values (101, 'Rice 5kg'), (102, 'Sugar 1kg'), (103, 'Tea 250g');
insert into glmast2026 values
 (1, 'SLS', 1, 'C001', 'Alpha Traders', 2),
 (1, 'SRT', 2, 'C001', 'Alpha Traders', 2),
 (1, 'CSL', 3, 'C002', 'Walk-in', 1),
 (1, 'CSR', 4, 'C002', 'Walk-in', 1),
 (2, 'SLS', 1, 'C003', 'Gamma Mart', 2),
 (2, 'PUR', 2, 'C003', 'Gamma Mart', 2);
insert into ictran2026 values
 (1, 'SLS', 1, datetime('now', 'localtime', '-5 days'), 101, 10, 500, 20, 24, 504, -1, 0),
 (1, 'SLS', 1, datetime('now', 'localtime', '-5 days'), 102, 20, 900, null, 45, 945, -1, 0),
 (1, 'SRT', 2, datetime('now', 'localtime', '-2 days'), 101, 2, 100, 4, 4.8, 100.8, 1, 0),
 (1, 'CSL', 3, datetime('now', 'localtime', '-1 days'), 103, 5, 250, 0, 12.5, 262.5, -1, 0),
 (1, 'CSR', 4, datetime('now', 'localtime'), 103, 1, 50, 0, 2.5, 52.5, 1, 0),
 (2, 'SLS', 1, datetime('now', 'localtime', '-3 days'), 102, 8, 360, 10, 17.5, 367.5, -1, 0),
 (2, 'SLS', 1, datetime('now', 'localtime', '-3 days'), 101, 4, 200, 0, 10, 210, -1, 1),
 (2, 'PUR', 2, datetime('now', 'localtime', '-3 days'), 101, 50, 2000, 0, 0, 2000, 1, 0);
