-- The clinic database as SQL Server holds it: only the tables and columns the screens in src/ use.
-- Main database: the one named in the connection string. Other databases: codes, rxnorm.

CREATE FUNCTION dbo.offsetdate (@offset int) RETURNS datetime AS BEGIN RETURN DATEADD(hour, @offset, GETDATE()) END
GO

-- Shared tables (base forms, combo boxes, audit)
CREATE TABLE dbo.combo_box_lists (
    combo_box_id int NOT NULL,
    list_sql varchar(max) NOT NULL,
    CONSTRAINT PK_combo_box_lists PRIMARY KEY (combo_box_id)
)
GO
CREATE TABLE dbo.lookup_items (
    list_id int NOT NULL,
    id varchar(50) NOT NULL,
    text varchar(255) NOT NULL,
    sort_order int NULL,
    CONSTRAINT PK_lookup_items PRIMARY KEY (list_id, id)
)
GO
CREATE TABLE dbo.audit_log (
    audit_log_id int IDENTITY(1,1) NOT NULL,
    screen_id int NULL,
    patient_id int NULL,
    case_id int NULL,
    visit_id int NULL,
    table_name varchar(100) NULL,
    column_name varchar(100) NULL,
    action varchar(50) NULL,
    original_version varchar(max) NULL,
    current_version varchar(max) NULL,
    create_dt datetime NULL,
    create_employee_id int NULL,
    hash_value varchar(100) NULL,
    computer_dt datetime NULL,
    CONSTRAINT PK_audit_log PRIMARY KEY (audit_log_id)
)
GO
CREATE TABLE dbo.MU_setup (
    rcopia_url_timestamp datetime NULL,
    rcopia_browser_url varchar(255) NULL,
    rcopia_upload_url varchar(255) NULL,
    rcopia_download_url varchar(255) NULL,
    rcopia_ans_workflow_dt datetime NULL,
    from_name varchar(100) NOT NULL,
    health_vault_id varchar(50) NULL,
    ccr_path varchar(255) NULL
)
GO

-- People and places
CREATE TABLE dbo.patient (
    patient_id int NOT NULL,
    first_name varchar(50) NULL,
    last_name varchar(50) NULL,
    middle_initial varchar(1) NULL,
    sex varchar(10) NULL,
    date_of_birth datetime NULL,
    address_1 varchar(100) NULL,
    address_2 varchar(100) NULL,
    city varchar(50) NULL,
    state varchar(2) NULL,
    zip varchar(10) NULL,
    phone_1 varchar(20) NULL,
    mobile_phone_1 varchar(20) NULL,
    update_dt datetime NULL,
    last_med_update datetime NULL,
    last_allergy_update datetime NULL,
    last_rx_update datetime NULL,
    update_diagnosis char(1) NULL,
    last_diagnosis_date datetime NULL,
    rcopia_id varchar(50) NULL,
    formulary varchar(3) NULL,
    secret_question varchar(50) NULL,
    secret_answer varchar(20) NULL,
    email_address varchar(50) NULL,
    CONSTRAINT PK_patient PRIMARY KEY (patient_id)
)
GO
CREATE TABLE dbo.providers (
    provider_id int NOT NULL,
    first_name varchar(50) NULL,
    last_name varchar(50) NULL,
    rcopia_user_id varchar(50) NULL,
    mustage varchar(20) NULL,
    CONSTRAINT PK_providers PRIMARY KEY (provider_id)
)
GO
CREATE TABLE dbo.employees (
    employee_id int NOT NULL,
    first_name varchar(50) NULL,
    last_name varchar(50) NULL,
    CONSTRAINT PK_employees PRIMARY KEY (employee_id)
)
GO
CREATE TABLE dbo.offices (
    office_id int NOT NULL,
    name varchar(100) NULL,
    CONSTRAINT PK_offices PRIMARY KEY (office_id)
)
GO

-- Cases and visits
CREATE TABLE dbo.case_type (
    case_type_id int NOT NULL,
    description varchar(100) NULL,
    CONSTRAINT PK_case_type PRIMARY KEY (case_type_id)
)
GO
CREATE TABLE dbo.external_case_type (
    ext_case_type_id int NOT NULL,
    description varchar(100) NULL,
    CONSTRAINT PK_external_case_type PRIMARY KEY (ext_case_type_id)
)
GO
CREATE TABLE dbo.external_case_type_map (
    external_case_type_id int NOT NULL,
    case_type_id int NOT NULL,
    CONSTRAINT PK_external_case_type_map PRIMARY KEY (external_case_type_id, case_type_id)
)
GO
CREATE TABLE dbo.cases (
    case_id int NOT NULL,
    patient_id int NOT NULL,
    case_type_id int NULL,
    ext_case_type_id int NULL,
    provider_id int NULL,
    office_id int NULL,
    case_description varchar(100) NULL,
    status varchar(10) NULL,
    CONSTRAINT PK_cases PRIMARY KEY (case_id)
)
GO
CREATE TABLE dbo.visit_type (
    visit_type_id int NOT NULL,
    description varchar(100) NULL,
    CONSTRAINT PK_visit_type PRIMARY KEY (visit_type_id)
)
GO
CREATE TABLE dbo.visits (
    visit_id int NOT NULL,
    patient_id int NOT NULL,
    case_id int NULL,
    visit_date datetime NULL,
    visit_type_id int NULL,
    locked char(1) NULL,
    create_dt datetime NULL,
    CONSTRAINT PK_visits PRIMARY KEY (visit_id)
)
GO
CREATE TABLE dbo.phys_exam_daily_treatments (
    visit_id int NOT NULL,
    treating_provider_id int NOT NULL,
    CONSTRAINT PK_phys_exam_daily_treatments PRIMARY KEY (visit_id, treating_provider_id)
)
GO
CREATE TABLE dbo.phy_exam_vital_men_post (
    visit_id int NOT NULL,
    vital_weight decimal(6,2) NULL,
    vital_height_feet decimal(4,1) NULL,
    vital_height_inches decimal(4,1) NULL,
    vital_bmi_score decimal(5,2) NULL,
    CONSTRAINT PK_phy_exam_vital_men_post PRIMARY KEY (visit_id)
)
GO

-- Diagnoses
CREATE TABLE dbo.diagnostic_codes (
    diagnostic_id int NOT NULL,
    code varchar(10) NULL,
    description varchar(255) NULL,
    status varchar(10) NULL,
    category varchar(50) NULL,
    snomed_ct_id bigint NULL,
    external_diagnostic_id varchar(20) NULL,
    is_icd10 char(1) NULL,
    row_version int NULL,
    CONSTRAINT PK_diagnostic_codes PRIMARY KEY (diagnostic_id)
)
GO
CREATE TABLE dbo.categories (
    category_id int NOT NULL,
    description varchar(100) NULL,
    cat_type varchar(20) NULL,
    sequence_no smallint NULL,
    CONSTRAINT PK_categories PRIMARY KEY (category_id)
)
GO
CREATE TABLE dbo.categories_mapping (
    category_id int NOT NULL,
    mapped_id int NOT NULL,
    cat_type varchar(20) NOT NULL,
    sequence_no smallint NULL,
    CONSTRAINT PK_categories_mapping PRIMARY KEY (category_id, mapped_id, cat_type)
)
GO
CREATE TABLE dbo.phys_exam_diagnosis (
    phys_exam_diagnosis_id int IDENTITY(1,1) NOT NULL,
    visit_id int NOT NULL,
    diagnostic_id int NOT NULL,
    sequence_no smallint NULL,
    snomed_ct_id bigint NULL,
    prior_snomed_ct_id bigint NULL,
    onset_dt datetime NULL,
    external_id varchar(50) NULL,
    row_version int NULL,
    create_dt datetime NULL,
    update_dt datetime NULL,
    changed_dt datetime NULL,
    CONSTRAINT PK_phys_exam_diagnosis PRIMARY KEY (phys_exam_diagnosis_id)
)
GO
CREATE TABLE dbo.phys_exam_diagnosis_status (
    phys_exam_diagnosis_id int NULL,
    visit_id int NOT NULL,
    diagnostic_id int NOT NULL,
    snomed_ct_id bigint NULL,
    onset_dt datetime NULL,
    status varchar(20) NULL,
    external_id varchar(50) NULL,
    row_version int NULL,
    create_dt datetime NULL
)
GO
CREATE TABLE dbo.patient_family_history (
    family_history_id int IDENTITY(1,1) NOT NULL,
    patient_id int NOT NULL,
    snomed_ct_id bigint NULL,
    family_member_code bigint NULL,
    create_dt datetime NULL,
    row_version int NULL,
    CONSTRAINT PK_patient_family_history PRIMARY KEY (family_history_id)
)
GO

-- Medications, allergies, prescriptions
CREATE TABLE dbo.medications (
    medications_id int NOT NULL,
    medication varchar(255) NULL,
    dose varchar(25) NULL,
    form varchar(25) NULL,
    route varchar(50) NULL,
    rxcui varchar(20) NULL,
    generic_name varchar(200) NULL,
    frequency varchar(200) NULL,
    status varchar(10) NULL,
    CONSTRAINT PK_medications PRIMARY KEY (medications_id)
)
GO
CREATE TABLE dbo.patient_medications (
    medications_id int NOT NULL,
    patient_id int NOT NULL,
    rxcui varchar(20) NULL,
    medication varchar(255) NULL,
    generic_name varchar(255) NULL,
    dose varchar(25) NULL,
    dose_unit varchar(50) NULL,
    form varchar(50) NULL,
    route varchar(50) NULL,
    frequency varchar(255) NULL,
    effective_dt datetime NULL,
    closed_dt datetime NULL,
    status varchar(10) NULL,
    rcopia_id varchar(50) NULL,
    fdb_code varchar(50) NULL,
    strength_value varchar(50) NULL,
    strength_unit varchar(50) NULL,
    quantity varchar(50) NULL,
    quantity_unit varchar(50) NULL,
    ndc_code varchar(50) NULL,
    rxnorm_id varchar(50) NULL,
    rxnorm_id_type varchar(50) NULL,
    other_notes varchar(max) NULL,
    patient_notes varchar(max) NULL,
    comments varchar(max) NULL,
    refills varchar(50) NULL,
    create_dt datetime NULL,
    update_dt datetime NULL,
    CONSTRAINT PK_patient_medications PRIMARY KEY (medications_id)
)
GO
CREATE TABLE dbo.patient_meds_administered (
    medications_id int NOT NULL,
    patient_id int NOT NULL,
    rxcui varchar(20) NULL,
    medication varchar(255) NULL,
    generic_name varchar(255) NULL,
    dose varchar(25) NULL,
    dose_unit varchar(50) NULL,
    form varchar(50) NULL,
    route varchar(50) NULL,
    frequency varchar(255) NULL,
    effective_dt datetime NULL,
    closed_dt datetime NULL,
    status varchar(10) NULL,
    rcopia_id varchar(50) NULL,
    fdb_code varchar(50) NULL,
    strength_value varchar(50) NULL,
    strength_unit varchar(50) NULL,
    quantity varchar(50) NULL,
    quantity_unit varchar(50) NULL,
    ndc_code varchar(50) NULL,
    rxnorm_id varchar(50) NULL,
    rxnorm_id_type varchar(50) NULL,
    other_notes varchar(max) NULL,
    patient_notes varchar(max) NULL,
    comments varchar(max) NULL,
    refills varchar(50) NULL,
    create_dt datetime NULL,
    CONSTRAINT PK_patient_meds_administered PRIMARY KEY (medications_id)
)
GO
CREATE TABLE dbo.patient_prescriptions (
    prescription_id int IDENTITY(1,1) NOT NULL,
    patient_id int NOT NULL,
    rcopia_id varchar(50) NULL,
    provider varchar(50) NULL,
    created_dt datetime NULL,
    electronic varchar(10) NULL,
    send_method varchar(50) NULL,
    completion_action varchar(50) NULL,
    formulary varchar(3) NULL,
    status varchar(10) NULL,
    rxcui varchar(20) NULL,
    medication varchar(255) NULL,
    generic_name varchar(255) NULL,
    dose varchar(25) NULL,
    dose_unit varchar(50) NULL,
    form varchar(50) NULL,
    route varchar(50) NULL,
    frequency varchar(255) NULL,
    effective_dt datetime NULL,
    closed_dt datetime NULL,
    fdb_code varchar(50) NULL,
    strength_value varchar(50) NULL,
    strength_unit varchar(50) NULL,
    quantity varchar(50) NULL,
    quantity_unit varchar(50) NULL,
    ndc_code varchar(50) NULL,
    rxnorm_id varchar(50) NULL,
    rxnorm_id_type varchar(50) NULL,
    other_notes varchar(max) NULL,
    patient_notes varchar(max) NULL,
    comments varchar(max) NULL,
    refills varchar(50) NULL,
    create_dt datetime NULL,
    update_dt datetime NULL,
    CONSTRAINT PK_patient_prescriptions PRIMARY KEY (prescription_id)
)
GO
CREATE TABLE dbo.patient_medication_allergy (
    medication_allergy_id int NOT NULL,
    patient_id int NOT NULL,
    medication varchar(255) NULL,
    reaction varchar(200) NULL,
    severity varchar(50) NULL,
    effective_dt datetime NULL,
    closed_dt datetime NULL,
    status varchar(10) NULL,
    rcopia_id varchar(50) NULL,
    fdb_code varchar(50) NULL,
    fdb_group_code varchar(50) NULL,
    fdb_group_cross_code varchar(50) NULL,
    snomed_code varchar(20) NULL,
    ndc_code varchar(50) NULL,
    rxcui varchar(20) NULL,
    rxnorm_id varchar(50) NULL,
    rxnorm_id_type varchar(50) NULL,
    create_dt datetime NULL,
    update_dt datetime NULL,
    CONSTRAINT PK_patient_medication_allergy PRIMARY KEY (medication_allergy_id)
)
GO

-- Clinical decision rules: a row a rule; condition_sql is a query taking @PatientId that returns rows when the rule fires
CREATE TABLE dbo.clinical_decision_rules (
    rule_id int NOT NULL,
    message varchar(500) NOT NULL,
    condition_sql varchar(max) NOT NULL,
    CONSTRAINT PK_clinical_decision_rules PRIMARY KEY (rule_id)
)
GO

-- Amendments, communications, transitions of care, incorporated documents, images
CREATE TABLE dbo.amendments (
    amendment_id int NOT NULL,
    patient_id int NOT NULL,
    source varchar(50) NULL,
    status varchar(20) NULL,
    request_dt datetime NULL,
    entry_dt datetime NULL,
    requested_by varchar(50) NULL,
    comment_msg varchar(300) NULL,
    image_id int NULL,
    accepted_employee_id int NULL,
    CONSTRAINT PK_amendments PRIMARY KEY (amendment_id)
)
GO
CREATE TABLE dbo.image_type (
    image_type_id int NOT NULL,
    use_default_program char(1) NULL,
    CONSTRAINT PK_image_type PRIMARY KEY (image_type_id)
)
GO
CREATE TABLE dbo.patient_images (
    image_id int NOT NULL,
    patient_id int NULL,
    image_path varchar(255) NULL,
    image_type_id int NULL,
    CONSTRAINT PK_patient_images PRIMARY KEY (image_id)
)
GO
CREATE TABLE dbo.patient_communication (
    communication_id int NOT NULL,
    patient_id int NOT NULL,
    communication_type varchar(4) NULL,
    create_dt datetime NULL,
    request_dt datetime NULL,
    success char(1) NULL,
    business_days int NULL,
    CONSTRAINT PK_patient_communication PRIMARY KEY (communication_id)
)
GO
CREATE TABLE dbo.patient_transition_of_care (
    transition_id int NOT NULL,
    patient_id int NOT NULL,
    transition_dt datetime NULL,
    transition_type varchar(50) NULL,
    provider_id int NULL,
    transition_status varchar(50) NULL,
    sent_electronic char(1) NULL,
    all_info_present char(1) NULL,
    create_dt datetime NULL,
    CONSTRAINT PK_patient_transition_of_care PRIMARY KEY (transition_id)
)
GO
CREATE TABLE dbo.patient_incorporated_data (
    patient_incorporated_data_id int NOT NULL,
    patient_id int NOT NULL,
    comment varchar(255) NULL,
    create_dt datetime NULL,
    document_type varchar(10) NULL,
    document_file varchar(max) NULL,
    document_path varchar(255) NULL,
    document_name varchar(255) NULL,
    CONSTRAINT PK_patient_incorporated_data PRIMARY KEY (patient_incorporated_data_id)
)
GO

-- Lab results
CREATE TABLE dbo.patient_lab_results (
    lab_result_id int NOT NULL,
    patient_id int NULL,
    test_date datetime NULL,
    test_name varchar(50) NULL,
    test_type varchar(30) NULL,
    test_result_value varchar(20) NULL,
    test_unit_measure varchar(15) NULL,
    normal_value varchar(50) NULL,
    abnormal_flag varchar(40) NULL,
    specimen_source varchar(30) NULL,
    specimen_condition varchar(50) NULL,
    loinc_code varchar(10) NULL,
    numeric_result char(1) NULL,
    facility_name varchar(50) NULL,
    facility_street varchar(50) NULL,
    facility_city varchar(30) NULL,
    facility_state varchar(2) NULL,
    facility_zipcode varchar(5) NULL,
    patient_order_id int NULL,
    order_id int NULL,
    family_name varchar(50) NULL,
    given_name varchar(50) NULL,
    middle_name varchar(50) NULL,
    middle_initial varchar(1) NULL,
    suffix varchar(10) NULL,
    sex varchar(10) NULL,
    date_of_birth datetime NULL,
    pat_id varchar(50) NULL,
    race varchar(50) NULL,
    race_alternative varchar(50) NULL,
    pat_aa_namespace_id varchar(50) NULL,
    pat_aa_universal_id varchar(50) NULL,
    pat_aa_universal_type varchar(20) NULL,
    pat_identifier_type varchar(20) NULL,
    create_dt datetime NULL DEFAULT (getdate()),
    message_created_dt datetime NULL,
    CONSTRAINT PK_patient_lab_results PRIMARY KEY (lab_result_id)
)
GO
CREATE TABLE dbo.patient_lab_results_tests (
    lab_result_test_id int NOT NULL,
    lab_result_id int NOT NULL,
    test_name varchar(100) NULL,
    report_dt varchar(26) NULL,
    po_identifier varchar(50) NULL,
    po_namespace_id varchar(50) NULL,
    po_universal_id varchar(50) NULL,
    po_universal_type varchar(20) NULL,
    fo_identifier varchar(50) NULL,
    fo_namespace_id varchar(50) NULL,
    fo_universal_id varchar(50) NULL,
    fo_universal_type varchar(20) NULL,
    pg_identifier varchar(50) NULL,
    pg_namespace_id varchar(50) NULL,
    pg_universal_id varchar(50) NULL,
    pg_universal_type varchar(20) NULL,
    observation_dt varchar(26) NULL,
    observation_end_dt varchar(26) NULL,
    results_report_dt varchar(26) NULL,
    clinical_info varchar(255) NULL,
    result_status varchar(10) NULL,
    specimen_act_code varchar(10) NULL,
    op_id_number varchar(50) NULL,
    op_surname varchar(50) NULL,
    op_given_name varchar(50) NULL,
    op_middle_name varchar(50) NULL,
    op_suffix varchar(10) NULL,
    op_prefix varchar(10) NULL,
    op_aa_namespace_id varchar(50) NULL,
    op_aa_universal_id varchar(50) NULL,
    op_aa_universal_type varchar(20) NULL,
    op_identifier_type varchar(20) NULL,
    op_name_type varchar(10) NULL,
    CONSTRAINT PK_patient_lab_results_tests PRIMARY KEY (lab_result_test_id)
)
GO
CREATE TABLE dbo.patient_lab_results_observ (
    lab_result_observ_id int NOT NULL,
    lab_result_test_id int NOT NULL,
    lab_result_id int NOT NULL,
    obs_identifier varchar(20) NULL,
    obs_text varchar(255) NULL,
    obs_result varchar(255) NULL,
    unit_identifier varchar(50) NULL,
    reference_range varchar(50) NULL,
    abnormal_flags varchar(10) NULL,
    obs_result_status varchar(10) NULL,
    obs_dt varchar(26) NULL,
    parent_lab_result_id int NULL,
    parent_lab_result_observ_id int NULL,
    org_name varchar(100) NULL,
    org_identifier varchar(50) NULL,
    org_type_code varchar(10) NULL,
    org_aa_namespace_id varchar(50) NULL,
    org_aa_universal_id varchar(50) NULL,
    org_aa_universal_type varchar(20) NULL,
    org_street_addr varchar(100) NULL,
    org_city varchar(50) NULL,
    org_state varchar(20) NULL,
    org_zip varchar(10) NULL,
    org_country varchar(20) NULL,
    org_address_type varchar(10) NULL,
    org_county_parish varchar(50) NULL,
    org_dir_id varchar(50) NULL,
    org_dir_surname varchar(50) NULL,
    org_dir_given_name varchar(50) NULL,
    org_dir_middle_name varchar(50) NULL,
    org_dir_suffix varchar(10) NULL,
    org_dir_prefix varchar(10) NULL,
    org_dir_identifier varchar(50) NULL,
    org_dir_type_code varchar(10) NULL,
    org_dir_aa_namespace_id varchar(50) NULL,
    org_dir_aa_universal_id varchar(50) NULL,
    org_dir_aa_universal_type varchar(20) NULL,
    CONSTRAINT PK_patient_lab_results_observ PRIMARY KEY (lab_result_observ_id)
)
GO
CREATE TABLE dbo.patient_lab_results_note (
    lab_result_id int NOT NULL,
    lab_result_observ_id int NULL,
    comment varchar(max) NULL
)
GO
CREATE TABLE dbo.patient_lab_results_specimen (
    lab_result_id int NOT NULL,
    spec_text varchar(255) NULL,
    spec_start_dt varchar(26) NULL,
    spec_end_dt varchar(26) NULL,
    reject_text varchar(255) NULL,
    cond_text varchar(255) NULL
)
GO

-- Orders
CREATE TABLE dbo.orders (
    order_id int NOT NULL,
    description varchar(100) NULL,
    order_type varchar(10) NULL,
    CONSTRAINT PK_orders PRIMARY KEY (order_id)
)
GO
CREATE TABLE dbo.order_options (
    order_option_id int NOT NULL,
    description varchar(100) NULL,
    order_type varchar(10) NULL,
    CONSTRAINT PK_order_options PRIMARY KEY (order_option_id)
)
GO
CREATE TABLE dbo.order_indications (
    order_indication_id int NOT NULL,
    description varchar(100) NULL,
    order_type varchar(10) NULL,
    CONSTRAINT PK_order_indications PRIMARY KEY (order_indication_id)
)
GO
CREATE TABLE dbo.patient_orders (
    patient_order_id int NOT NULL,
    patient_id int NOT NULL,
    order_type varchar(10) NULL,
    provider_id int NULL,
    office_id int NULL,
    status varchar(20) NULL,
    test_dt datetime NULL,
    notes varchar(4000) NULL,
    CONSTRAINT PK_patient_orders PRIMARY KEY (patient_order_id)
)
GO
CREATE TABLE dbo.patient_orders_detail (
    patient_id int NOT NULL,
    patient_order_id int NOT NULL,
    order_id int NOT NULL,
    indication varchar(1000) NULL,
    option_description varchar(1000) NULL,
    row_version int NULL,
    create_dt datetime NULL,
    CONSTRAINT PK_patient_orders_detail PRIMARY KEY (patient_id, patient_order_id, order_id)
)
GO

-- Education
CREATE TABLE dbo.education (
    education_id int NOT NULL,
    description varchar(100) NULL,
    launch_path varchar(255) NULL,
    append_to_url varchar(255) NULL,
    key_words varchar(500) NULL,
    status varchar(10) NULL,
    external_source char(1) NULL,
    CONSTRAINT PK_education PRIMARY KEY (education_id)
)
GO
CREATE TABLE dbo.patient_education (
    patient_education_id int NOT NULL,
    patient_id int NOT NULL,
    education_id int NULL,
    description varchar(100) NULL,
    CONSTRAINT PK_patient_education PRIMARY KEY (patient_education_id)
)
GO

-- Vaccinations
CREATE TABLE dbo.vaccine_codes (
    vaccine_id int NOT NULL,
    short_description varchar(100) NULL,
    cvx_code int NULL,
    uncertain_formulation_cvx int NULL,
    CONSTRAINT PK_vaccine_codes PRIMARY KEY (vaccine_id)
)
GO
CREATE TABLE dbo.vaccine_group_name (
    uncertain_formulation_cvx int NOT NULL,
    description varchar(100) NOT NULL,
    CONSTRAINT PK_vaccine_group_name PRIMARY KEY (uncertain_formulation_cvx, description)
)
GO
CREATE TABLE dbo.VISVaccines (
    cvx_code int NOT NULL,
    description varchar(100) NOT NULL,
    CONSTRAINT PK_VISVaccines PRIMARY KEY (cvx_code, description)
)
GO
CREATE TABLE dbo.VISBarcodes (
    vis_barcodes_id int NOT NULL,
    vis_encoded_text varchar(50) NULL,
    edition_date datetime NULL,
    CONSTRAINT PK_VISBarcodes PRIMARY KEY (vis_barcodes_id)
)
GO
CREATE TABLE dbo.route_code_set (
    route_code_set_id int NOT NULL,
    code_value varchar(20) NULL,
    description varchar(100) NULL,
    CONSTRAINT PK_route_code_set PRIMARY KEY (route_code_set_id)
)
GO
CREATE TABLE dbo.body_site (
    body_site_id int NOT NULL,
    code_value varchar(20) NULL,
    description varchar(100) NULL,
    CONSTRAINT PK_body_site PRIMARY KEY (body_site_id)
)
GO
CREATE TABLE dbo.patient_vaccinations (
    vaccination_id int NOT NULL,
    patient_id int NOT NULL,
    vaccine_id int NULL,
    injection_amount varchar(50) NULL,
    injection_units varchar(50) NULL,
    injection_units_type varchar(50) NULL,
    vaccine_manufacturer varchar(100) NULL,
    vaccine_manufacturer_id varchar(10) NULL,
    vaccination_lot varchar(15) NULL,
    injection_site varchar(50) NULL,
    injection_route varchar(50) NULL,
    injection_site_text int NULL,
    injection_route_text int NULL,
    start_dt datetime NULL,
    end_dt datetime NULL,
    historical_record char(1) NULL,
    disease_immunity char(1) NULL,
    completion_status varchar(50) NULL,
    immunization_registry_status varchar(10) NULL,
    employee_id int NULL,
    order_control varchar(50) NULL,
    filler_order_number varchar(50) NULL,
    assigning_authority varchar(20) NULL,
    patient_authority_b varchar(20) NULL,
    reminder_pref int NULL,
    administration_notes varchar(200) NULL,
    office_id int NULL,
    refusal_codeset_id int NULL,
    statement_published_date datetime NULL,
    statement_presentation_date datetime NULL,
    entering_pr_authority varchar(20) NULL,
    administering_pr_authority varchar(20) NULL,
    ordering_pr_authority varchar(20) NULL,
    administering_provider_id int NULL,
    provider_id int NULL,
    vis_barcodes_id int NULL,
    immunization_information_source_id int NULL,
    financial_class int NULL,
    publicity_code_effective_date datetime NULL,
    immunization_registry_status_effective_date datetime NULL,
    substance_expiration_date datetime NULL,
    vaccine_type varchar(50) NULL,
    funding_eligibility_category varchar(50) NULL,
    CONSTRAINT PK_patient_vaccinations PRIMARY KEY (vaccination_id)
)
GO
CREATE TABLE dbo.publication_presented (
    publication_presented_id int NOT NULL,
    vis_barcodes_id int NULL,
    date_presented datetime NULL,
    patient_id int NOT NULL,
    vaccination_id int NULL,
    vaccine_group_name varchar(100) NULL,
    uncertain_formulation_cvx int NULL,
    CONSTRAINT PK_publication_presented PRIMARY KEY (publication_presented_id)
)
GO
CREATE TABLE dbo.mark_error_vaccination (
    error_id int NOT NULL,
    patient_id int NOT NULL,
    vaccination_id int NOT NULL,
    word varchar(255) NULL,
    field_name varchar(100) NULL,
    CONSTRAINT PK_mark_error_vaccination PRIMARY KEY (error_id)
)
GO

-- Orthotics
CREATE TABLE dbo.patient_orthotics (
    orthotic_id int NOT NULL,
    patient_id int NOT NULL,
    orthotic_type_id int NULL,
    description varchar(40) NULL,
    provider_id int NULL,
    office_id int NULL,
    exam_dt datetime NULL,
    dispensing_dt datetime NULL,
    heel_pattern_l varchar(50) NULL,
    heel_pattern_r varchar(50) NULL,
    forefoot_pattern_l varchar(50) NULL,
    forefoot_pattern_r varchar(50) NULL,
    footwear_type_l varchar(50) NULL,
    footwear_type_r varchar(50) NULL,
    shoe_size_l varchar(50) NULL,
    shoe_size_r varchar(50) NULL,
    foot_rot_l varchar(50) NULL,
    foot_rot_r varchar(50) NULL,
    trans_arch_l varchar(50) NULL,
    trans_arch_r varchar(50) NULL,
    bow_legs_l varchar(50) NULL,
    bow_legs_r varchar(50) NULL,
    squat_l varchar(50) NULL,
    squat_r varchar(50) NULL,
    sacro_restrict_l varchar(50) NULL,
    sacro_restrict_r varchar(50) NULL,
    calcan_weight_l varchar(50) NULL,
    calcan_weight_r varchar(50) NULL,
    medial_arch_l varchar(50) NULL,
    medial_arch_r varchar(50) NULL,
    overpronat_l varchar(50) NULL,
    overpronat_r varchar(50) NULL,
    oversupin_l varchar(50) NULL,
    oversupin_r varchar(50) NULL,
    drop_foot_l varchar(50) NULL,
    drop_foot_r varchar(50) NULL,
    abnorm_pat_l varchar(50) NULL,
    abnorm_pat_r varchar(50) NULL,
    ant_shin_pain_l varchar(50) NULL,
    ant_shin_pain_r varchar(50) NULL,
    bunions_arch_l varchar(50) NULL,
    bunions_arch_r varchar(50) NULL,
    trans_arch_prone_l varchar(50) NULL,
    trans_arch_prone_r varchar(50) NULL,
    surg_hist_l varchar(50) NULL,
    surg_hist_r varchar(50) NULL,
    calcaneal_non_weight_l varchar(50) NULL,
    calcaneal_non_weight_r varchar(50) NULL,
    medial_non_weight_l varchar(50) NULL,
    medial_non_weight_r varchar(50) NULL,
    great_toe_l varchar(50) NULL,
    great_toe_r varchar(50) NULL,
    equinus_l varchar(50) NULL,
    equinus_r varchar(50) NULL,
    hallux_l varchar(50) NULL,
    hallux_r varchar(50) NULL,
    first_ray_l varchar(50) NULL,
    first_ray_r varchar(50) NULL,
    midtarsal_l varchar(50) NULL,
    midtarsal_r varchar(50) NULL,
    subtalar_l varchar(50) NULL,
    subtalar_r varchar(50) NULL,
    callus_1_l bit NULL,
    callus_1_r bit NULL,
    callus_2_l bit NULL,
    callus_2_r bit NULL,
    callus_3_l bit NULL,
    callus_3_r bit NULL,
    callus_4_l bit NULL,
    callus_4_r bit NULL,
    callus_5_l bit NULL,
    callus_5_r bit NULL,
    hammer_1_l bit NULL,
    hammer_1_r bit NULL,
    hammer_2_l bit NULL,
    hammer_2_r bit NULL,
    hammer_3_l bit NULL,
    hammer_3_r bit NULL,
    hammer_4_l bit NULL,
    hammer_4_r bit NULL,
    hammer_5_l bit NULL,
    hammer_5_r bit NULL,
    leg_length_l varchar(40) NULL,
    leg_length_r varchar(40) NULL,
    rom_ankle_adduct_l_vis varchar(50) NULL,
    rom_ankle_adduct_r_vis varchar(50) NULL,
    rom_ankle_abduct_l_vis varchar(50) NULL,
    rom_ankle_abduct_r_vis varchar(50) NULL,
    rom_ankle_invers_l_vis varchar(50) NULL,
    rom_ankle_invers_r_vis varchar(50) NULL,
    rom_ankle_evers_l_vis varchar(50) NULL,
    rom_ankle_evers_r_vis varchar(50) NULL,
    rom_ankle_flex_l_vis varchar(50) NULL,
    rom_ankle_plantar_r_vis varchar(50) NULL,
    rom_ankle_flexi_l_vis varchar(50) NULL,
    rom_ankle_dorsi_r_vis varchar(50) NULL,
    diagnosis_note varchar(3000) NULL,
    exam_price varchar(8) NULL,
    custom_price varchar(8) NULL,
    paid_in_full varchar(10) NULL,
    prognosis varchar(30) NULL,
    misc_note varchar(3000) NULL,
    CONSTRAINT PK_patient_orthotics PRIMARY KEY (orthotic_id)
)
GO
CREATE TABLE dbo.patient_orthotics_diagnosis (
    patient_id int NOT NULL,
    orthotic_id int NOT NULL,
    diagnostic_id int NOT NULL,
    sequence_no int NOT NULL,
    row_version int NULL,
    create_dt datetime NULL,
    CONSTRAINT PK_patient_orthotics_diagnosis PRIMARY KEY (patient_id, orthotic_id, sequence_no)
)
GO

-- Reference database: SNOMED CT concepts and the ICD-9-CM to SNOMED CT map
CREATE DATABASE codes
GO
CREATE TABLE codes.dbo.concepts (
    CONCEPTID bigint NOT NULL,
    FULLYSPECIFIEDNAME varchar(255) NOT NULL,
    CONSTRAINT PK_concepts PRIMARY KEY (CONCEPTID)
)
GO
CREATE TABLE codes.dbo.ICD9CM_to_SNOMED (
    ICD9_CODE varchar(10) NOT NULL,
    CONCEPTID bigint NOT NULL,
    CONSTRAINT PK_ICD9CM_to_SNOMED PRIMARY KEY (ICD9_CODE, CONCEPTID)
)
GO

-- Reference database: RxTerms drug names
CREATE DATABASE rxnorm
GO
CREATE TABLE rxnorm.dbo.rxterms (
    rxcui varchar(20) NOT NULL,
    generic_rxcui varchar(20) NOT NULL,
    tty varchar(20) NOT NULL,
    full_name varchar(500) NOT NULL,
    rxn_dose_form varchar(100) NOT NULL,
    full_generic_name varchar(500) NOT NULL,
    brand_name varchar(255) NOT NULL,
    display_name varchar(255) NOT NULL,
    route varchar(100) NOT NULL,
    new_dose_form varchar(100) NOT NULL,
    strength varchar(100) NOT NULL,
    display_name_synonym varchar(255) NOT NULL,
    is_retired varchar(10) NOT NULL,
    suppress_for varchar(50) NOT NULL,
    CONSTRAINT PK_rxterms PRIMARY KEY (rxcui)
)
GO
