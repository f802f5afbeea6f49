-- Combo box lists (swComboBox.ZComboBoxId)
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-90, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -90 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-89, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -89 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-88, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -88 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-87, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -87 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-86, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -86 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-85, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -85 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-84, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -84 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-83, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -83 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-82, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -82 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-81, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -81 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-80, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -80 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-79, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -79 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-78, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -78 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-77, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -77 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-76, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -76 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-75, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -75 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-74, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -74 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-72, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -72 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-71, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -71 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-68, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -68 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-67, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -67 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-65, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -65 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-64, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -64 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-31, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -31 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (-11, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = -11 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (5, 'SELECT provider_id, last_name + '', '' + first_name FROM dbo.providers ORDER BY last_name');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (6, 'SELECT office_id, name FROM dbo.offices ORDER BY name');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (17, 'SELECT case_id, case_description FROM dbo.cases WHERE patient_id = @PatientId ORDER BY case_id DESC');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (20, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = 20 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (31, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = 31 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (34, 'SELECT vaccine_id, short_description FROM dbo.vaccine_codes ORDER BY short_description');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (38, 'SELECT education_id, description FROM dbo.education WHERE status = ''Active'' ORDER BY description');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (39, 'SELECT provider_id, last_name + '', '' + first_name FROM dbo.providers WHERE rcopia_user_id IS NOT NULL ORDER BY last_name');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (41, 'SELECT patient_order_id, order_type FROM dbo.patient_orders WHERE patient_id = @PatientId ORDER BY patient_order_id DESC');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (42, 'SELECT order_id, description FROM dbo.orders ORDER BY description');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (51, 'SELECT id, text FROM dbo.lookup_items WHERE list_id = 51 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (52, 'SELECT route_code_set_id, description FROM dbo.route_code_set ORDER BY description');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (53, 'SELECT body_site_id, description FROM dbo.body_site ORDER BY description');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (55, 'SELECT CAST(id AS int), text FROM dbo.lookup_items WHERE list_id = 55 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (56, 'SELECT CAST(id AS int), text FROM dbo.lookup_items WHERE list_id = 56 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (57, 'SELECT CAST(id AS int), text FROM dbo.lookup_items WHERE list_id = 57 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (58, 'SELECT vis_barcodes_id, vis_encoded_text FROM dbo.VISBarcodes ORDER BY vis_encoded_text');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (59, 'SELECT CAST(id AS int), text FROM dbo.lookup_items WHERE list_id = 59 ORDER BY sort_order');
INSERT INTO dbo.combo_box_lists (combo_box_id, list_sql) VALUES (77, 'SELECT CAST(id AS int), text FROM dbo.lookup_items WHERE list_id = 77 ORDER BY sort_order');
GO
-- Static lists
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-90, 'Yes', 'Yes', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-90, 'No', 'No', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-89, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-89, 'Hallux limitus', 'Hallux limitus', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-89, 'Hallux rigidus', 'Hallux rigidus', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-89, 'Hallux valgus', 'Hallux valgus', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-88, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-88, 'Hypomobile', 'Hypomobile', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-88, 'Hypermobile', 'Hypermobile', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-88, 'Dorsiflexed', 'Dorsiflexed', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-88, 'Plantarflexed', 'Plantarflexed', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-87, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-87, 'Hypomobile', 'Hypomobile', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-87, 'Hypermobile', 'Hypermobile', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '5', '5', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '5.5', '5.5', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '6', '6', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '6.5', '6.5', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '7', '7', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '7.5', '7.5', 6);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '8', '8', 7);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '8.5', '8.5', 8);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '9', '9', 9);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '9.5', '9.5', 10);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '10', '10', 11);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '10.5', '10.5', 12);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '11', '11', 13);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '11.5', '11.5', 14);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '12', '12', 15);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '13', '13', 16);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-86, '14', '14', 17);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-85, 'Athletic', 'Athletic', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-85, 'Casual', 'Casual', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-85, 'Dress', 'Dress', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-85, 'Work boot', 'Work boot', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-85, 'Sandal', 'Sandal', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-84, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-84, 'Medial', 'Medial', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-84, 'Lateral', 'Lateral', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-84, 'Heel', 'Heel', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-84, 'Forefoot', 'Forefoot', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-83, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-83, 'Dropped', 'Dropped', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-83, 'Collapsed', 'Collapsed', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-82, 'None', 'None', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-82, 'Foot', 'Foot', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-82, 'Ankle', 'Ankle', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-82, 'Knee', 'Knee', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-82, 'Hip', 'Hip', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-81, 'No', 'No', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-81, 'Yes', 'Yes', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-80, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-80, 'Dropped', 'Dropped', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-80, 'Collapsed', 'Collapsed', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-79, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-79, 'Low', 'Low', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-79, 'Flat', 'Flat', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-79, 'High', 'High', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-78, 'Neutral', 'Neutral', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-78, 'Inverted', 'Inverted', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-78, 'Everted', 'Everted', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-77, 'None', 'None', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-77, 'Restricted', 'Restricted', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-76, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-76, 'Knee falls inward', 'Knee falls inward', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-76, 'Knee falls outward', 'Knee falls outward', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-76, 'Unable to perform', 'Unable to perform', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-75, 'None', 'None', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-75, 'Genu varum (bow legs)', 'Genu varum (bow legs)', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-75, 'Genu valgum (knock knees)', 'Genu valgum (knock knees)', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-74, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-74, 'Internal (in-toeing)', 'Internal (in-toeing)', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-74, 'External (out-toeing)', 'External (out-toeing)', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-72, 'Pending', 'Pending', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-72, 'Performed', 'Performed', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-72, 'Not Performed', 'Not Performed', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-71, 'Transition in', 'Transition in', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-71, 'Transition out', 'Transition out', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-71, 'Referral', 'Referral', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-71, 'Medication Reconciliation', 'Medication Reconciliation', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-68, 'Complete', 'Complete', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-68, 'Partially administered', 'Partially administered', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-68, 'Not administered', 'Not administered', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-68, 'Refused', 'Refused', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-68, 'Mistake', 'Mistake', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-67, 'Ordered', 'Ordered', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-67, 'Scheduled', 'Scheduled', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-67, 'Completed', 'Completed', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-67, 'Cancelled', 'Cancelled', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-65, 'Patient', 'Patient', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-65, 'Patient representative', 'Patient representative', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-65, 'Provider', 'Provider', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-65, 'Other organization', 'Other organization', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-64, 'Requested', 'Requested', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-64, 'Accepted', 'Accepted', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-64, 'Denied', 'Denied', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-31, 'Normal', 'Normal', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-31, 'Mildly restricted', 'Mildly restricted', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-31, 'Moderately restricted', 'Moderately restricted', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-31, 'Severely restricted', 'Severely restricted', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-31, 'Hypermobile', 'Hypermobile', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-11, 'Active', 'Active', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (-11, 'InActive', 'InActive', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (20, 'Excellent', 'Excellent', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (20, 'Good', 'Good', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (20, 'Fair', 'Fair', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (20, 'Guarded', 'Guarded', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (20, 'Poor', 'Poor', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Rash', 'Rash', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Hives', 'Hives', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Itching', 'Itching', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Swelling', 'Swelling', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Shortness of breath', 'Shortness of breath', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Wheezing', 'Wheezing', 6);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Anaphylaxis', 'Anaphylaxis', 7);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Nausea', 'Nausea', 8);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Vomiting', 'Vomiting', 9);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Diarrhea', 'Diarrhea', 10);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Dizziness', 'Dizziness', 11);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (31, 'Headache', 'Headache', 12);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (51, '64994-7', 'Vaccine funding program eligibility category', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (51, '30963-3', 'Vaccine funding source', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (51, '30956-7', 'Vaccine type', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (51, '29768-9', 'VIS publication date', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (51, '29769-7', 'VIS presentation date', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (51, '69764-9', 'VIS document type', 6);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (55, '1', 'V01 - Not VFC eligible', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (55, '2', 'V02 - VFC eligible, Medicaid/Medicaid managed care', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (55, '3', 'V03 - VFC eligible, uninsured', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (55, '4', 'V04 - VFC eligible, American Indian/Alaska Native', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (55, '5', 'V05 - VFC eligible, underinsured', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (56, '1', '01 - No reminder/recall', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (56, '2', '02 - Reminder/recall, any method', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (56, '3', '03 - Reminder/recall, no calls', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (56, '4', '04 - Reminder only, any method', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (56, '7', '07 - Recall only, any method', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (57, '1', '00 - New immunization record', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (57, '2', '01 - Historical, source unspecified', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (57, '3', '02 - Historical, from other provider', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (57, '4', '03 - Historical, from parent''s written record', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (57, '5', '04 - Historical, from parent''s recall', 5);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (57, '6', '06 - Historical, from registry', 6);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (57, '7', '07 - Historical, from birth certificate', 7);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (57, '8', '08 - Historical, from school record', 8);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (59, '1', '00 - Parental decision', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (59, '2', '01 - Religious exemption', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (59, '3', '02 - Other', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (59, '4', '03 - Patient decision', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (77, '1', 'Custom functional orthotic', 1);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (77, '2', 'Custom accommodative orthotic', 2);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (77, '3', 'Prefabricated orthotic', 3);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (77, '4', 'Sport orthotic', 4);
INSERT INTO dbo.lookup_items (list_id, id, text, sort_order) VALUES (77, '5', 'Diabetic insert', 5);
GO
-- Practice settings: Rcopia service addresses (stand-in), HealthVault
INSERT INTO dbo.MU_setup (rcopia_browser_url, rcopia_upload_url, rcopia_download_url, from_name, health_vault_id, ccr_path) VALUES ('http://127.0.0.1:14331/sso', 'http://127.0.0.1:14331/upload', 'http://127.0.0.1:14331/download', 'Main Street Clinic', '00000000-0000-0000-0000-000000000001', 'C:\ccr');
GO
-- Providers
INSERT INTO dbo.providers (provider_id, first_name, last_name, rcopia_user_id, mustage) VALUES (1, 'Anna', 'Carter', 'provider1', 'Stage 2');
INSERT INTO dbo.providers (provider_id, first_name, last_name, rcopia_user_id, mustage) VALUES (2, 'Brian', 'Miller', NULL, 'Stage 2');
GO
-- Employees
INSERT INTO dbo.employees (employee_id, first_name, last_name) VALUES (1, 'Dana', 'Lopez');
INSERT INTO dbo.employees (employee_id, first_name, last_name) VALUES (2, 'Evan', 'Brooks');
GO
-- Offices
INSERT INTO dbo.offices (office_id, name) VALUES (1, 'Main Street Office');
INSERT INTO dbo.offices (office_id, name) VALUES (2, 'Riverside Office');
GO
-- Case types
INSERT INTO dbo.case_type (case_type_id, description) VALUES (1, 'Personal injury');
INSERT INTO dbo.case_type (case_type_id, description) VALUES (2, 'Workers compensation');
INSERT INTO dbo.case_type (case_type_id, description) VALUES (3, 'General health');
GO
-- External case types
INSERT INTO dbo.external_case_type (ext_case_type_id, description) VALUES (1, 'Auto accident');
INSERT INTO dbo.external_case_type (ext_case_type_id, description) VALUES (2, 'Work injury');
GO
INSERT INTO dbo.external_case_type_map (external_case_type_id, case_type_id) VALUES (1, 1);
INSERT INTO dbo.external_case_type_map (external_case_type_id, case_type_id) VALUES (2, 2);
GO
-- Visit types (-5 is the reconciliation visit the CCDA merge creates)
INSERT INTO dbo.visit_type (visit_type_id, description) VALUES (-5, 'Reconciliation');
INSERT INTO dbo.visit_type (visit_type_id, description) VALUES (1, 'Office visit');
INSERT INTO dbo.visit_type (visit_type_id, description) VALUES (2, 'New patient exam');
INSERT INTO dbo.visit_type (visit_type_id, description) VALUES (3, 'Re-examination');
GO
-- Image types
INSERT INTO dbo.image_type (image_type_id, use_default_program) VALUES (1, 'Y');
INSERT INTO dbo.image_type (image_type_id, use_default_program) VALUES (2, 'N');
GO
-- Diagnosis codes (ICD-10 and ICD-9)
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (1, 'M54.5', 'Low back pain', 'Active', 'Spine', 279039007, 'Y', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (2, 'M54.2', 'Cervicalgia', 'Active', 'Spine', 81680005, 'Y', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (3, 'M25.571', 'Pain in right ankle and joints of right foot', 'Active', 'Foot and ankle', NULL, 'Y', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (4, 'M72.2', 'Plantar fascial fibromatosis', 'Active', 'Foot and ankle', 202882003, 'Y', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (5, 'M21.41', 'Flat foot [pes planus], right foot', 'Active', 'Foot and ankle', 53226007, 'Y', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (6, 'E11.9', 'Type 2 diabetes mellitus without complications', 'Active', 'General', 44054006, 'Y', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (7, 'I10', 'Essential (primary) hypertension', 'Active', 'General', 59621000, 'Y', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (8, '724.2', 'Lumbago', 'Active', 'Spine', 279039007, 'N', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (9, '723.1', 'Cervicalgia', 'Active', 'Spine', 81680005, 'N', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (10, '401.9', 'Unspecified essential hypertension', 'Active', 'General', 59621000, 'N', 1);
INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description, status, category, snomed_ct_id, is_icd10, row_version) VALUES (11, '250.00', 'Diabetes mellitus without mention of complication', 'Active', 'General', 44054006, 'N', 1);
GO
-- Diagnosis categories
INSERT INTO dbo.categories (category_id, description, cat_type, sequence_no) VALUES (1, 'Spine', 'Diagnosis', 1);
INSERT INTO dbo.categories (category_id, description, cat_type, sequence_no) VALUES (2, 'Foot and ankle', 'Diagnosis', 2);
INSERT INTO dbo.categories (category_id, description, cat_type, sequence_no) VALUES (3, 'General', 'Diagnosis', 3);
GO
INSERT INTO dbo.categories_mapping (category_id, mapped_id, cat_type, sequence_no) VALUES (1, 1, 'Diagnosis', 1);
INSERT INTO dbo.categories_mapping (category_id, mapped_id, cat_type, sequence_no) VALUES (1, 2, 'Diagnosis', 2);
INSERT INTO dbo.categories_mapping (category_id, mapped_id, cat_type, sequence_no) VALUES (2, 3, 'Diagnosis', 1);
INSERT INTO dbo.categories_mapping (category_id, mapped_id, cat_type, sequence_no) VALUES (2, 4, 'Diagnosis', 2);
INSERT INTO dbo.categories_mapping (category_id, mapped_id, cat_type, sequence_no) VALUES (2, 5, 'Diagnosis', 3);
INSERT INTO dbo.categories_mapping (category_id, mapped_id, cat_type, sequence_no) VALUES (3, 6, 'Diagnosis', 1);
INSERT INTO dbo.categories_mapping (category_id, mapped_id, cat_type, sequence_no) VALUES (3, 7, 'Diagnosis', 2);
GO
-- Practice drug list
INSERT INTO dbo.medications (medications_id, medication, dose, form, route, rxcui, generic_name, frequency, status) VALUES (1, 'Ibuprofen 400 MG Oral Tablet', '400 mg', 'Tablet', 'Oral', '197805', 'ibuprofen', 'every 6 hours as needed', 'Active');
INSERT INTO dbo.medications (medications_id, medication, dose, form, route, rxcui, generic_name, frequency, status) VALUES (2, 'Cyclobenzaprine 10 MG Oral Tablet', '10 mg', 'Tablet', 'Oral', '828348', 'cyclobenzaprine', 'at bedtime', 'Active');
GO
-- Education resources (1 = Medline Plus, MedlinePlus Connect stand-in)
INSERT INTO dbo.education (education_id, description, launch_path, append_to_url, key_words, status, external_source) VALUES (1, 'Medline Plus', 'http://127.0.0.1:14331/medlineplus', '&informationRecipient.languageCode.c=en', '', 'Active', 'Y');
INSERT INTO dbo.education (education_id, description, launch_path, append_to_url, key_words, status, external_source) VALUES (2, 'Low back exercises', 'http://127.0.0.1:14331/education/low-back-exercises.html', NULL, 'back lumbar lumbago M54.5 724.2', 'Active', 'N');
INSERT INTO dbo.education (education_id, description, launch_path, append_to_url, key_words, status, external_source) VALUES (3, 'Neck care', 'http://127.0.0.1:14331/education/neck-care.html', NULL, 'neck cervical cervicalgia M54.2 723.1', 'Active', 'N');
INSERT INTO dbo.education (education_id, description, launch_path, append_to_url, key_words, status, external_source) VALUES (4, 'Foot care for diabetes', 'http://127.0.0.1:14331/education/diabetic-foot-care.html', NULL, 'diabetes foot E11.9 250.00', 'Active', 'N');
GO
-- Orderable items
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (1, 'Complete blood count', 'Lab');
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (2, 'Basic metabolic panel', 'Lab');
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (3, 'Hemoglobin A1c', 'Lab');
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (4, 'MRI lumbar spine without contrast', 'MRI');
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (5, 'MRI cervical spine without contrast', 'MRI');
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (6, 'X-ray lumbar spine, 2 views', 'XRay');
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (7, 'X-ray foot, 3 views', 'XRay');
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (8, 'Custom orthotic casting', 'Procedure');
INSERT INTO dbo.orders (order_id, description, order_type) VALUES (9, 'Follow-up examination', 'All');
GO
INSERT INTO dbo.order_options (order_option_id, description, order_type) VALUES (1, 'Fasting', 'Lab');
INSERT INTO dbo.order_options (order_option_id, description, order_type) VALUES (2, 'STAT', 'All');
INSERT INTO dbo.order_options (order_option_id, description, order_type) VALUES (3, 'With flexion/extension views', 'XRay');
INSERT INTO dbo.order_options (order_option_id, description, order_type) VALUES (4, 'Open MRI', 'MRI');
GO
INSERT INTO dbo.order_indications (order_indication_id, description, order_type) VALUES (1, 'Low back pain', 'All');
INSERT INTO dbo.order_indications (order_indication_id, description, order_type) VALUES (2, 'Neck pain', 'All');
INSERT INTO dbo.order_indications (order_indication_id, description, order_type) VALUES (3, 'Foot pain', 'All');
INSERT INTO dbo.order_indications (order_indication_id, description, order_type) VALUES (4, 'Diabetes monitoring', 'Lab');
GO
-- Vaccines (CVX codes)
INSERT INTO dbo.vaccine_codes (vaccine_id, short_description, cvx_code, uncertain_formulation_cvx) VALUES (1, 'Influenza, injectable, quadrivalent', 150, 88);
INSERT INTO dbo.vaccine_codes (vaccine_id, short_description, cvx_code, uncertain_formulation_cvx) VALUES (2, 'Tdap', 115, 139);
INSERT INTO dbo.vaccine_codes (vaccine_id, short_description, cvx_code, uncertain_formulation_cvx) VALUES (3, 'MMR', 3, 3);
INSERT INTO dbo.vaccine_codes (vaccine_id, short_description, cvx_code, uncertain_formulation_cvx) VALUES (4, 'Hepatitis B, adult', 43, 45);
INSERT INTO dbo.vaccine_codes (vaccine_id, short_description, cvx_code, uncertain_formulation_cvx) VALUES (5, 'Pneumococcal conjugate PCV 13', 133, 109);
INSERT INTO dbo.vaccine_codes (vaccine_id, short_description, cvx_code, uncertain_formulation_cvx) VALUES (6, 'Zoster recombinant', 187, 188);
INSERT INTO dbo.vaccine_codes (vaccine_id, short_description, cvx_code, uncertain_formulation_cvx) VALUES (7, 'COVID-19, mRNA', 208, 213);
GO
-- Vaccine groups
INSERT INTO dbo.vaccine_group_name (uncertain_formulation_cvx, description) VALUES (88, 'Influenza');
INSERT INTO dbo.vaccine_group_name (uncertain_formulation_cvx, description) VALUES (139, 'Td/Tdap');
INSERT INTO dbo.vaccine_group_name (uncertain_formulation_cvx, description) VALUES (3, 'MMR');
INSERT INTO dbo.vaccine_group_name (uncertain_formulation_cvx, description) VALUES (45, 'HepB');
INSERT INTO dbo.vaccine_group_name (uncertain_formulation_cvx, description) VALUES (109, 'Pneumococcal');
INSERT INTO dbo.vaccine_group_name (uncertain_formulation_cvx, description) VALUES (188, 'Zoster');
INSERT INTO dbo.vaccine_group_name (uncertain_formulation_cvx, description) VALUES (213, 'COVID-19');
GO
-- Vaccines with a Vaccine Information Statement
INSERT INTO dbo.VISVaccines (cvx_code, description) VALUES (150, 'Influenza, injectable, quadrivalent');
INSERT INTO dbo.VISVaccines (cvx_code, description) VALUES (115, 'Tdap');
INSERT INTO dbo.VISVaccines (cvx_code, description) VALUES (3, 'MMR');
INSERT INTO dbo.VISVaccines (cvx_code, description) VALUES (43, 'Hepatitis B, adult');
INSERT INTO dbo.VISVaccines (cvx_code, description) VALUES (133, 'Pneumococcal conjugate PCV 13');
INSERT INTO dbo.VISVaccines (cvx_code, description) VALUES (187, 'Zoster recombinant');
INSERT INTO dbo.VISVaccines (cvx_code, description) VALUES (208, 'COVID-19, mRNA');
GO
-- VIS documents (GS1 barcodes)
INSERT INTO dbo.VISBarcodes (vis_barcodes_id, vis_encoded_text, edition_date) VALUES (1, '253088698300012711150815', '2015-08-15');
INSERT INTO dbo.VISBarcodes (vis_barcodes_id, vis_encoded_text, edition_date) VALUES (2, '253088698300028111150224', '2015-02-24');
INSERT INTO dbo.VISBarcodes (vis_barcodes_id, vis_encoded_text, edition_date) VALUES (3, '253088698300012711120420', '2012-04-20');
INSERT INTO dbo.VISBarcodes (vis_barcodes_id, vis_encoded_text, edition_date) VALUES (4, '253088698300006611120202', '2012-02-02');
INSERT INTO dbo.VISBarcodes (vis_barcodes_id, vis_encoded_text, edition_date) VALUES (5, '253088698300017211151105', '2015-11-05');
GO
-- Routes (HL7 0162)
INSERT INTO dbo.route_code_set (route_code_set_id, code_value, description) VALUES (1, 'IM', 'Intramuscular');
INSERT INTO dbo.route_code_set (route_code_set_id, code_value, description) VALUES (2, 'SC', 'Subcutaneous');
INSERT INTO dbo.route_code_set (route_code_set_id, code_value, description) VALUES (3, 'ID', 'Intradermal');
INSERT INTO dbo.route_code_set (route_code_set_id, code_value, description) VALUES (4, 'NS', 'Nasal');
INSERT INTO dbo.route_code_set (route_code_set_id, code_value, description) VALUES (5, 'PO', 'Oral');
GO
-- Body sites (HL7 0163)
INSERT INTO dbo.body_site (body_site_id, code_value, description) VALUES (1, 'LD', 'Left deltoid');
INSERT INTO dbo.body_site (body_site_id, code_value, description) VALUES (2, 'RD', 'Right deltoid');
INSERT INTO dbo.body_site (body_site_id, code_value, description) VALUES (3, 'LT', 'Left thigh');
INSERT INTO dbo.body_site (body_site_id, code_value, description) VALUES (4, 'RT', 'Right thigh');
INSERT INTO dbo.body_site (body_site_id, code_value, description) VALUES (5, 'LA', 'Left arm');
INSERT INTO dbo.body_site (body_site_id, code_value, description) VALUES (6, 'RA', 'Right arm');
INSERT INTO dbo.body_site (body_site_id, code_value, description) VALUES (7, 'LG', 'Left gluteus medius');
INSERT INTO dbo.body_site (body_site_id, code_value, description) VALUES (8, 'RG', 'Right gluteus medius');
GO
-- SNOMED CT concepts: family relationships and common conditions
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (72705000, 'Mother (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (66839005, 'Father (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (66089001, 'Daughter (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (65616008, 'Son (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (60614009, 'Natural brother (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (70924004, 'Brother (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (81467001, 'Fraternal twin brother (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (78194006, 'Identical twin brother (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (73678001, 'Natural sister (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (27733009, 'Sister (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (29644004, 'Fraternal twin sister (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (50058005, 'Identical twin sister (person)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (279039007, 'Low back pain (finding)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (81680005, 'Neck pain (finding)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (202882003, 'Plantar fasciitis (disorder)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (53226007, 'Flat foot (disorder)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (44054006, 'Diabetes mellitus type 2 (disorder)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (59621000, 'Essential hypertension (disorder)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (22298006, 'Myocardial infarction (disorder)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (230690007, 'Cerebrovascular accident (disorder)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (254837009, 'Malignant neoplasm of breast (disorder)');
INSERT INTO codes.dbo.concepts (CONCEPTID, FULLYSPECIFIEDNAME) VALUES (416098002, 'Drug allergy (disorder)');
GO
-- ICD-9-CM to SNOMED CT map
INSERT INTO codes.dbo.ICD9CM_to_SNOMED (ICD9_CODE, CONCEPTID) VALUES ('724.2', 279039007);
INSERT INTO codes.dbo.ICD9CM_to_SNOMED (ICD9_CODE, CONCEPTID) VALUES ('723.1', 81680005);
INSERT INTO codes.dbo.ICD9CM_to_SNOMED (ICD9_CODE, CONCEPTID) VALUES ('728.71', 202882003);
INSERT INTO codes.dbo.ICD9CM_to_SNOMED (ICD9_CODE, CONCEPTID) VALUES ('734', 53226007);
INSERT INTO codes.dbo.ICD9CM_to_SNOMED (ICD9_CODE, CONCEPTID) VALUES ('250.00', 44054006);
INSERT INTO codes.dbo.ICD9CM_to_SNOMED (ICD9_CODE, CONCEPTID) VALUES ('401.9', 59621000);
INSERT INTO codes.dbo.ICD9CM_to_SNOMED (ICD9_CODE, CONCEPTID) VALUES ('410.90', 22298006);
GO
-- RxTerms drug names
INSERT INTO rxnorm.dbo.rxterms (rxcui, generic_rxcui, tty, full_name, rxn_dose_form, full_generic_name, brand_name, display_name, route, new_dose_form, strength, display_name_synonym, is_retired, suppress_for) VALUES ('197805', '5640', 'SCD', 'Ibuprofen 400 MG Oral Tablet', 'Oral Tablet', 'Ibuprofen 400 MG Oral Tablet', '', 'ibuprofen (Oral Pill)', 'Oral Pill', 'Tab', '400 mg', 'IBU', '', '');
INSERT INTO rxnorm.dbo.rxterms (rxcui, generic_rxcui, tty, full_name, rxn_dose_form, full_generic_name, brand_name, display_name, route, new_dose_form, strength, display_name_synonym, is_retired, suppress_for) VALUES ('310965', '5640', 'SCD', 'Ibuprofen 200 MG Oral Tablet', 'Oral Tablet', 'Ibuprofen 200 MG Oral Tablet', '', 'ibuprofen (Oral Pill)', 'Oral Pill', 'Tab', '200 mg', 'IBU', '', '');
INSERT INTO rxnorm.dbo.rxterms (rxcui, generic_rxcui, tty, full_name, rxn_dose_form, full_generic_name, brand_name, display_name, route, new_dose_form, strength, display_name_synonym, is_retired, suppress_for) VALUES ('828348', '21949', 'SCD', 'Cyclobenzaprine Hydrochloride 10 MG Oral Tablet', 'Oral Tablet', 'Cyclobenzaprine Hydrochloride 10 MG Oral Tablet', '', 'cyclobenzaprine (Oral Pill)', 'Oral Pill', 'Tab', '10 mg', '', '', '');
INSERT INTO rxnorm.dbo.rxterms (rxcui, generic_rxcui, tty, full_name, rxn_dose_form, full_generic_name, brand_name, display_name, route, new_dose_form, strength, display_name_synonym, is_retired, suppress_for) VALUES ('314076', '29046', 'SCD', 'Lisinopril 10 MG Oral Tablet', 'Oral Tablet', 'Lisinopril 10 MG Oral Tablet', '', 'lisinopril (Oral Pill)', 'Oral Pill', 'Tab', '10 mg', '', '', '');
INSERT INTO rxnorm.dbo.rxterms (rxcui, generic_rxcui, tty, full_name, rxn_dose_form, full_generic_name, brand_name, display_name, route, new_dose_form, strength, display_name_synonym, is_retired, suppress_for) VALUES ('860975', '6809', 'SCD', '24 HR Metformin hydrochloride 500 MG Extended Release Oral Tablet', 'Extended Release Oral Tablet', '24 HR Metformin hydrochloride 500 MG Extended Release Oral Tablet', '', 'metformin (Oral Pill)', 'Oral Pill', 'Tab', '500 mg', '', '', '');
INSERT INTO rxnorm.dbo.rxterms (rxcui, generic_rxcui, tty, full_name, rxn_dose_form, full_generic_name, brand_name, display_name, route, new_dose_form, strength, display_name_synonym, is_retired, suppress_for) VALUES ('312940', '36437', 'SCD', 'Sertraline 50 MG Oral Tablet', 'Oral Tablet', 'Sertraline 50 MG Oral Tablet', '', 'sertraline (Oral Pill)', 'Oral Pill', 'Tab', '50 mg', '', '', '');
GO

-- Clinical decision rules (RunClinicalDecisions)
INSERT INTO dbo.clinical_decision_rules (rule_id, message, condition_sql) VALUES (1, 'Warfarin and aspirin are both active medications: increased risk of bleeding.', 'SELECT 1 FROM dbo.patient_medications a, dbo.patient_medications b WHERE a.patient_id = @PatientId AND b.patient_id = @PatientId AND a.status = ''Active'' AND b.status = ''Active'' AND a.medication LIKE ''%warfarin%'' AND b.medication LIKE ''%aspirin%''');
INSERT INTO dbo.clinical_decision_rules (rule_id, message, condition_sql) VALUES (2, 'An active medication is on the patient''s active allergy list.', 'SELECT 1 FROM dbo.patient_medications m, dbo.patient_medication_allergy a WHERE m.patient_id = @PatientId AND a.patient_id = @PatientId AND m.status = ''Active'' AND a.status = ''Active'' AND (m.rxcui = a.rxcui AND m.rxcui <> '''' OR m.medication = a.medication)');
INSERT INTO dbo.clinical_decision_rules (rule_id, message, condition_sql) VALUES (3, 'A lab result of the patient is flagged abnormal (high or low).', 'SELECT 1 FROM dbo.patient_lab_results a WHERE a.patient_id = @PatientId AND (a.abnormal_flag IN (''H'', ''HH'', ''L'', ''LL'', ''A'', ''AA'') OR EXISTS (SELECT 1 FROM dbo.patient_lab_results_observ c WHERE c.lab_result_id = a.lab_result_id AND c.abnormal_flags IN (''H'', ''HH'', ''L'', ''LL'', ''A'', ''AA'')))');
GO
