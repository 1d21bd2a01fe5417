-- Sample data: sign in as user U001, doctor D001, hospital H01.
INSERT INTO doctor VALUES ('D001', 'JOHN SMITH'), ('D002', 'MARY JONES'), ('D003', 'PAUL BROWN'), ('D004', 'ANNE GREEN');
INSERT INTO department VALUES ('DEP01', 'Cardiology'), ('DEP02', 'General Medicine');
INSERT INTO procedure_group VALUES ('G01', 'Blood Tests'), ('G02', 'Imaging'), ('G03', 'Therapy');

INSERT INTO procedure VALUES
    ('LAB001', 'Complete Blood Count', 'CBC with differential', 'LAB', 'G01'),
    ('LAB002', 'Blood Sugar Fasting', 'Glucose fasting plasma', 'LAB', 'G01'),
    ('LAB003', 'Lipid Profile', 'Cholesterol panel', 'LAB', 'G01'),
    ('LAB004', 'Liver Function Test', 'Hepatic panel', 'LAB', 'G01'),
    ('LAB005', 'Renal Function Test', 'Kidney panel', 'LAB', 'G01'),
    ('LAB006', 'Thyroid Profile', 'TSH T3 T4', 'LAB', 'G01'),
    ('LAB007', 'Urine Routine', 'Urinalysis', 'LAB', NULL),
    ('LAB008', 'Serum Electrolytes', 'Sodium potassium chloride', 'LAB', 'G01'),
    ('LAB009', 'HbA1c', 'Glycated haemoglobin', 'LAB', 'G01'),
    ('LAB010', 'Vitamin D', '25-hydroxy vitamin D', 'LAB', 'G01'),
    ('LAB011', 'Crohn''s Antibody Panel', 'ASCA antibodies', 'LAB', 'G01'),
    ('LAB012', 'Blood Culture', 'Aerobic culture', 'LAB', NULL),
    ('RAD001', 'Chest X-Ray', 'Radiograph chest PA view', 'RADIOLOGY', 'G02'),
    ('RAD002', 'CT Brain', 'Computed tomography head', 'RADIOLOGY', 'G02'),
    ('RAD003', 'Ultrasound Abdomen', 'Sonography abdomen', 'RADIOLOGY', 'G02'),
    ('TRT001', 'Physiotherapy Session', 'Physical therapy', 'TREATMENT', 'G03'),
    ('TRT002', 'Nebulisation', 'Inhalation therapy', 'TREATMENT', 'G03'),
    ('PRC001', 'ECG', 'Electrocardiogram', 'PROCEDURE', NULL),
    ('PRC002', 'Lumbar Puncture', 'Spinal tap', 'PROCEDURE', NULL),
    ('OTH001', 'Dietary Consultation', 'Nutrition advice', 'OTHERS', NULL),
    ('GEN001', 'Wound Dressing', 'Dressing change', '', NULL);

INSERT INTO investigation_favourite VALUES
    ('D', 'D001', 'O', 'LAB001', 'CBC', 'LAB', 1, 'N'),
    ('D', 'D001', 'O', 'RAD001', 'CXR', 'RADIOLOGY', 2, 'N'),
    ('D', 'D001', 'I', 'LAB002', 'FBS', 'LAB', 1, 'N'),
    ('P', 'DEP01', 'O', 'PRC001', 'ECG', 'PROCEDURE', 1, 'N'),
    ('P', 'DEP01', 'I', 'RAD002', 'CT', 'RADIOLOGY', 1, 'N');

INSERT INTO hospital VALUES ('H01', 'Main Hospital'), ('H02', 'City Branch'), ('H03', 'North Clinic');
INSERT INTO user_hospital VALUES ('U001', 'H01'), ('U001', 'H02'), ('U002', 'H03');

INSERT INTO bill_procedure (doc_code, mh_code, bill_date, consult_type, pd_code) VALUES
    ('D001', 'H01', '2026-11-02', 'O', 'LAB001'),
    ('D001', 'H01', '2026-11-02', 'O', 'LAB004'),
    ('D001', 'H01', '2026-11-03', 'O', 'LAB004'),
    ('D001', 'H01', '2026-11-05', 'I', 'LAB005'),
    ('D001', 'H01', '2026-11-05', 'O', 'LAB005'),
    ('D001', 'H01', '2026-11-06', 'I', 'LAB002'),
    ('D001', 'H02', '2026-11-10', 'O', 'TRT001'),
    ('D001', 'H01', '2026-09-01', 'O', 'LAB006'),
    ('D002', 'H01', '2026-11-02', 'O', 'RAD003'),
    ('D002', 'H01', '2026-11-03', 'I', 'LAB007'),
    ('D003', 'H01', '2026-11-04', 'O', 'PRC002'),
    ('D003', 'H01', '2026-11-04', 'O', 'LAB009');
