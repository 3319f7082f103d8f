-- ColdRoom.mdb: the stock insulation materials and stored products of the cold-room panel.
CREATE TABLE Materials (Material TEXT COLLATE NOCASE, Coefficient REAL);
INSERT INTO Materials VALUES ('Polyurethane',0.023),('Polystyrene',0.035),('Mineral wool',0.04);
CREATE TABLE ProductsParameters (Product TEXT COLLATE NOCASE, TFreeze REAL, SpecificHeatUp REAL, SpecificHeatEqual REAL, SpecificHeatDown REAL, HeatRespiration REAL);
INSERT INTO ProductsParameters VALUES ('Apples',-1.1,3.6,281,1.9,0.5),('Beef',-1.7,3.1,231,1.7,0),('Fish',-2.2,3.6,276,1.9,0),('Milk',-0.6,3.9,290,2,0),('Potatoes',-0.6,3.4,258,1.8,0.3);
