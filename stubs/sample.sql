-- Sample rows of the SQL Server stand-in (see slConnect.vb): stores, customers, suppliers, categories,
-- models, invoices of the current month with their lines, and payments.
INSERT INTO dbo.FournMag VALUES (1, 2, 'Magasin Centre'), (2, 2, 'Magasin Gare'), (10, 0, 'Dupont SA'), (11, 0, 'Martin SARL'), (20, 1, 'Textiles du Nord'), (21, 1, 'Cuirs de France');
INSERT INTO dbo.Categorie VALUES (0, '(aucune)', NULL, NULL, NULL, NULL), (1, 'Vestes', '707100', '707110', '707120', '707130'), (2, 'Chaussures', '707200', '707210', '707220', '707230');
INSERT INTO dbo.SousCategorie VALUES (1, 'Hiver'), (2, 'Ville');
INSERT INTO dbo.Model VALUES (1, 'Parka', 1, 1, 20, '707101', NULL, NULL, NULL), (2, 'Blazer', 1, 2, 20, NULL, NULL, NULL, NULL), (3, 'Derby', 2, 2, 21, NULL, NULL, NULL, NULL), (4, 'Botte', 2, 1, 21, NULL, '707211', NULL, NULL);
INSERT INTO dbo.SAGE_Facture VALUES
 (0, 'F0001', datetime('now', 'start of month', '+4 days'), 'Dupont SA', 180, 150, 100, 'Chèque', datetime('now', 'start of month', '+1 month'), '707100', '707101', 'Vestes', 'Parka', '411DUPONT', 'Dupont', '707000', 10, 0, 1, 1, NULL, NULL),
 (0, 'F0001', datetime('now', 'start of month', '+4 days'), 'Dupont SA', 180, 150, 50, 'Chèque', datetime('now', 'start of month', '+1 month'), '707200', NULL, 'Chaussures', 'Derby', '411DUPONT', 'Dupont', '707000', 10, 0, 1, 1, NULL, NULL),
 (0, 'F0002', datetime('now', 'start of month', '+6 days'), 'Martin SARL', 120, 120, 120, 'Virement', datetime('now', 'start of month', '+1 month'), NULL, NULL, 'Vestes', 'Blazer', '411MARTIN', NULL, '707000', NULL, 0, 2, 2, NULL, NULL),
 (0, 'A0001', datetime('now', 'start of month', '+8 days'), 'Dupont SA', -48, -40, -40, 'Chèque', NULL, NULL, NULL, 'Vestes', 'Parka', '411DUPONT', 'Dupont', '707000', NULL, 0, 1, 3, NULL, NULL),
 (1, 'FF001', datetime('now', 'start of month', '+2 days'), 'Textiles du Nord', 240, 200, 200, 'Traite', datetime('now', 'start of month', '+2 months'), '607100', '607101', 'Vestes', 'Parka', '401TEXTILE', NULL, '607000', NULL, 0, 1, 4, NULL, NULL);
INSERT INTO dbo.Reglement VALUES (1, 10, 180, 1, datetime('now', 'start of month', '+9 days'), datetime('now', 'start of month', '+9 days'), 5), (2, 11, 120, 2, datetime('now', 'start of month', '+10 days'), datetime('now', 'start of month', '+10 days'), 6);
INSERT INTO dbo.Regl_Fact VALUES (1, 1, 1, 180), (2, 2, 2, 120);
