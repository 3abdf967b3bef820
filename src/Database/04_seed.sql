-- Seed: the pick lists and the users. Everything else the tests make themselves.

-- Users (passwords plain, as the sign-in service and the SQL Server stand-in check them).
INSERT INTO mtuser (mtusername, mtpassword, fullname, mtcategory, ismanager, ischartering, isclient, default_id) VALUES
    ('agent1',   'agent123',   'Agent One',   'ADMN', true,  false, false, 1),
    ('charter1', 'charter123', 'Charter One', 'ADMN', true,  true,  false, 0),
    ('client1',  'client123',  'Client One',  'CL1',  false, false, true,  0),
    ('remote1',  'remote123',  'Remote One',  'MT',   true,  false, false, 0);

-- Ports: India by customs location code, the world by UN/LOCODE (ids as in src/Data/PortList*.xml).
INSERT INTO lstportcountry (id, portcode, portname, countrycode, countryname) VALUES
    (1,   'INNSA1', 'Nhava Sheva (JNPT)', 'IN', 'India'),
    (2,   'INBOM1', 'Mumbai',             'IN', 'India'),
    (3,   'INMAA1', 'Chennai',            'IN', 'India'),
    (4,   'INCOK1', 'Cochin',             'IN', 'India'),
    (5,   'INMUN1', 'Mundra',             'IN', 'India'),
    (6,   'INCCU1', 'Kolkata',            'IN', 'India'),
    (7,   'INVTZ1', 'Visakhapatnam',      'IN', 'India'),
    (8,   'INTUT1', 'Tuticorin',          'IN', 'India'),
    (9,   'INIXY1', 'Kandla',             'IN', 'India'),
    (10,  'INPAV1', 'Pipavav',            'IN', 'India'),
    (11,  'INHAL1', 'Haldia',             'IN', 'India'),
    (12,  'INIXE1', 'New Mangalore',      'IN', 'India'),
    (13,  'INKAT1', 'Kattupalli',         'IN', 'India'),
    (14,  'INENR1', 'Ennore',             'IN', 'India'),
    (101, 'SGSIN',  'Singapore',          'SG', 'Singapore'),
    (102, 'AEJEA',  'Jebel Ali',          'AE', 'United Arab Emirates'),
    (103, 'NLRTM',  'Rotterdam',          'NL', 'Netherlands'),
    (104, 'CNSHA',  'Shanghai',           'CN', 'China'),
    (105, 'LKCMB',  'Colombo',            'LK', 'Sri Lanka'),
    (106, 'DEHAM',  'Hamburg',            'DE', 'Germany'),
    (107, 'USNYC',  'New York',           'US', 'United States'),
    (108, 'MYPKG',  'Port Klang',         'MY', 'Malaysia'),
    (109, 'CNNGB',  'Ningbo',             'CN', 'China'),
    (110, 'HKHKG',  'Hong Kong',          'HK', 'Hong Kong'),
    (111, 'BEANR',  'Antwerp',            'BE', 'Belgium'),
    (112, 'GBFXT',  'Felixstowe',         'GB', 'United Kingdom'),
    (113, 'USLAX',  'Los Angeles',        'US', 'United States'),
    (114, 'KRPUS',  'Busan',              'KR', 'Korea, Republic of'),
    (115, 'JPTYO',  'Tokyo',              'JP', 'Japan'),
    (116, 'OMSLL',  'Salalah',            'OM', 'Oman'),
    (117, 'SAJED',  'Jeddah',             'SA', 'Saudi Arabia'),
    (118, 'EGPSD',  'Port Said',          'EG', 'Egypt'),
    (119, 'ZADUR',  'Durban',             'ZA', 'South Africa'),
    (120, 'AUSYD',  'Sydney',             'AU', 'Australia'),
    (121, 'BDCGP',  'Chittagong',         'BD', 'Bangladesh'),
    (122, 'PKKHI',  'Karachi',            'PK', 'Pakistan');
ALTER SEQUENCE lstportcountry_id_seq RESTART WITH 123;

-- The agent's branches, agent ports 1 to 3.
INSERT INTO lstagentport (agentportid, agentid, agentname, agentportname, shortagentportname, portcode, sitedesc) VALUES
    (1, 101, 'DranoRix Shipping', 'DranoRix Shipping - Chennai',   'Chennai',   'INMAA1', 'Chennai Port'),
    (2, 101, 'DranoRix Shipping', 'DranoRix Shipping - Tuticorin', 'Tuticorin', 'INTUT1', 'V.O. Chidambaranar Port, Tuticorin'),
    (3, 101, 'DranoRix Shipping', 'DranoRix Shipping - Cochin',    'Cochin',    'INCOK1', 'Cochin Port');

INSERT INTO lstpackagetype (tscode, tsname) VALUES
    ('PKG', 'Packages'), ('BAG', 'Bags'), ('BOX', 'Boxes'), ('CTN', 'Cartons'), ('DRM', 'Drums'),
    ('PLT', 'Pallets'), ('BDL', 'Bundles'), ('BLS', 'Bales'), ('CAS', 'Cases'), ('ROL', 'Rolls');

INSERT INTO lstunits (tscode, tsname) VALUES
    ('KGS', 'Kilograms'), ('MTS', 'Metric Tonnes'), ('LBS', 'Pounds'), ('CBM', 'Cubic Metres'), ('LTR', 'Litres');

INSERT INTO lstcargodesc (cargodesc) VALUES
    ('CONTAINERISED CARGO'), ('GENERAL CARGO'), ('DRY BULK CARGO'), ('LIQUID BULK CARGO'), ('EMPTY CONTAINERS');

INSERT INTO lstgoodsdesc (goodsdesc) VALUES
    ('STEEL COILS'), ('RAW COTTON IN BALES'), ('CRUDE PALM OIL IN BULK'), ('MACHINERY PARTS'), ('GENERAL MERCHANDISE');

INSERT INTO lstmarksnum (marksnum) VALUES
    ('AS PER BILL OF LADING'), ('AS ADDRESSED'), ('NO MARKS');

INSERT INTO lstcodelist (clcodetype, clcode, clcodename, clcodedesc) VALUES
    ('PKG_CODE',  'BG',   'Bag',                       'Package type (UN/ECE Rec. 21)'),
    ('PKG_CODE',  'BX',   'Box',                       'Package type (UN/ECE Rec. 21)'),
    ('PKG_CODE',  'CT',   'Carton',                    'Package type (UN/ECE Rec. 21)'),
    ('PKG_CODE',  'DR',   'Drum',                      'Package type (UN/ECE Rec. 21)'),
    ('PKG_CODE',  'PK',   'Package',                   'Package type (UN/ECE Rec. 21)'),
    ('PKG_CODE',  'PX',   'Pallet',                    'Package type (UN/ECE Rec. 21)'),
    ('IMDG_CD',   '1',    'Explosives',                'Dangerous goods class (IMDG Code)'),
    ('IMDG_CD',   '2.1',  'Flammable gases',           'Dangerous goods class (IMDG Code)'),
    ('IMDG_CD',   '3',    'Flammable liquids',         'Dangerous goods class (IMDG Code)'),
    ('IMDG_CD',   '6.1',  'Toxic substances',          'Dangerous goods class (IMDG Code)'),
    ('IMDG_CD',   '8',    'Corrosive substances',      'Dangerous goods class (IMDG Code)'),
    ('IMDG_CD',   '9',    'Miscellaneous dangerous substances', 'Dangerous goods class (IMDG Code)'),
    ('EQU_Type',  '22G1', '20ft general purpose',      'Container size and type (ISO 6346)'),
    ('EQU_Type',  '42G1', '40ft general purpose',      'Container size and type (ISO 6346)'),
    ('EQU_Type',  '45G1', '40ft high cube',            'Container size and type (ISO 6346)'),
    ('EQU_Type',  '22R1', '20ft reefer',               'Container size and type (ISO 6346)'),
    ('EQU_Type',  '45R1', '40ft high cube reefer',     'Container size and type (ISO 6346)'),
    ('Nat_cargo', 'C',    'Containerised',             'Nature of cargo'),
    ('Nat_cargo', 'P',    'Non containerised packages', 'Nature of cargo'),
    ('Nat_cargo', 'LB',   'Liquid bulk',               'Nature of cargo'),
    ('Nat_cargo', 'DB',   'Dry bulk',                  'Nature of cargo'),
    ('Nat_cargo', 'CP',   'Part of the consignment is containerised', 'Nature of cargo'),
    ('PURP_CALL', '1',    'Cargo operations',          'Purpose of call (UN/EDIFACT 8025)'),
    ('PURP_CALL', '2',    'Passenger movement',        'Purpose of call (UN/EDIFACT 8025)'),
    ('PURP_CALL', '3',    'Taking bunkers',            'Purpose of call (UN/EDIFACT 8025)'),
    ('PURP_CALL', '4',    'Changing crew',             'Purpose of call (UN/EDIFACT 8025)'),
    ('PURP_CALL', '7',    'Repair',                    'Purpose of call (UN/EDIFACT 8025)'),
    ('SHIP_TYP',  '3',    'Dry bulk carrier',          'Type of means of transport (UN/EDIFACT 8179)'),
    ('SHIP_TYP',  '5',    'Gas tanker',                'Type of means of transport (UN/EDIFACT 8179)'),
    ('SHIP_TYP',  '8',    'Container ship',            'Type of means of transport (UN/EDIFACT 8179)'),
    ('SHIP_TYP',  '11',   'Ship',                      'Type of means of transport (UN/EDIFACT 8179)'),
    ('SHIP_TYP',  '12',   'Ship tanker',               'Type of means of transport (UN/EDIFACT 8179)');
