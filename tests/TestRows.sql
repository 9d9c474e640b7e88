INSERT INTO w_BDM VALUES ('Fiat', 'Punto', '1.2', 'first', 'H1', 'S1', NULL, 'E1');
INSERT INTO w_BDM VALUES ('Opel', 'Astra', '1.6', 'second', 'H2', 'S2', 'U2', 'E2');
INSERT INTO w_BDM VALUES ('Opel', 'Astra', '1.6', 'third', 'H3', 'S3', 'U3', 'E3');
INSERT INTO w_BDM VALUES ('Fiat', 'Panda', '1.1', 'fourth', 'H4', 'S4', 'U4', 'E4');
