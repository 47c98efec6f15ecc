INSERT INTO multi_hospital (mh_code, multihospitalname, active) VALUES
    ('JCH', 'Jalvoria Central Hospital', 'Y'),
    ('JNC', 'Jalvoria North Clinic', 'Y'),
    ('JOT', 'Jalvoria Old Town Hospital', 'N');

INSERT INTO hospital (hospitalcode) VALUES ('JNC');

INSERT INTO doctor (docode, docname, mh_code, active, doc_profile) VALUES
    ('D201', 'Dr. Amara Okafor', 'JNC', 'Y', 'Consultant cardiologist with twelve years of practice.'),
    ('D202', 'Dr. Bruno Lindqvist', 'JNC', 'Y', NULL),
    ('D203', 'Dr. Chen Wei', 'JNC', 'N', NULL),
    ('D101', 'Dr. Dana Mercer', 'JCH', 'Y', NULL),
    ('D102', 'Dr. Emil Novak', 'JCH', 'Y', NULL),
    ('D103', 'Dr. Farah Haddad', 'JCH', 'N', NULL);

INSERT INTO app_settings (setting_key, setting_value) VALUES ('ImageFileTypes', '.JPG,.JPEG,.PNG');

INSERT INTO hospital_settings (ftp_image_path, ftp_user_name, ftp_password) VALUES ('ftp://127.0.0.1:2121', 'portal', 'portal');

INSERT INTO image_path (mh_code, image_path) VALUES ('PatientApp', 'http://127.0.0.1:8080/ftp');
