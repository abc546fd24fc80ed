--pske_country_update:20261201
DELETE FROM country WHERE prefix='Z6';
INSERT INTO country (dxcc, prefix, name, latitude, longitude) VALUES (522, 'Z6', 'Republic of Kosovo', 42.67, 21.17);
