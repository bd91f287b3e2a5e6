-- The settings database: sys holds the byte settings by number, alpha the text settings by name
-- and index. A new database starts with these working values: the 80mm thermal printer type,
-- three feed lines, font size 8.1, and the default wording, which custom wording starts from.
CREATE TABLE sys (num INTEGER PRIMARY KEY, val INTEGER NOT NULL);
CREATE TABLE alpha (name TEXT NOT NULL, idx INTEGER NOT NULL, val TEXT NOT NULL, PRIMARY KEY (name, idx));
INSERT INTO sys (num, val) VALUES (116, 2), (105, 3), (111, 0);
INSERT INTO alpha (name, idx, val) VALUES ('FontSize', 0, '8.1'),
  ('RcptWords', 0, 'DATE:'), ('RcptWords', 1, 'TIME:'), ('RcptWords', 2, 'SUBTOTAL'), ('RcptWords', 3, 'TOTAL'),
  ('RcptWords', 4, 'Quantity:'), ('RcptWords', 5, 'TOTAL TENDERED'), ('RcptWords', 6, 'CHANGE'),
  ('RcptWords', 7, 'Tax No.: '), ('RcptWords', 8, '******** SALES RETURN ********'), ('RcptWords', 9, 'Item Count:'),
  ('RcptWords', 10, 'Reduced From List Price of: '), ('RcptWords', 11, 'CASH'), ('RcptWords', 12, 'CHECK'),
  ('RcptWords', 13, 'CREDIT CARD'), ('RcptWords', 14, 'ON ACCOUNT'), ('RcptWords', 15, 'DEBIT');
