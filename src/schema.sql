-- The practice database's tables and columns that the reports and the report settings read.
-- Re-runnable: tables are created only where missing, and the status rows added only where missing.
create table if not exists appointment_status (status_id int primary key, description varchar(50));
insert into appointment_status (status_id, description) values (1, 'Scheduled'), (2, 'Completed'), (3, 'Cancelled')
    on conflict (status_id) do nothing;
create table if not exists providers (provider_id int primary key, first_name varchar(50), last_name varchar(50),
    license_no varchar(30), npi varchar(20));
create table if not exists visit_type (visit_type_id int primary key, description varchar(100));
create table if not exists service_type (service_type_id int primary key, description varchar(100));
create table if not exists patient (patient_id int primary key, first_name varchar(50), last_name varchar(50),
    address_1 varchar(100), city varchar(50), state varchar(2), zip varchar(10), phone_1 varchar(20));
create table if not exists appointments (appointment_id int primary key, patient_id int, provider_id int,
    visit_type_id int, service_type_id int, status_id int, start_dt datetime, create_dt datetime, check_out_time datetime);
create table if not exists offices (office_id int primary key, name varchar(100), address1 varchar(100),
    city varchar(50), state varchar(2), zip varchar(10), phone1 varchar(20));
create table if not exists cases (case_id int primary key, provider_id int, office_id int);
create table if not exists cpt_codes (cpt_code_id int primary key, cpt_code varchar(20), alternate_code varchar(20),
    description varchar(100), taxable varchar(1));
create table if not exists patient_payment (payment_id int primary key, patient_id int, case_id int, appointment_id int,
    fee_profile_id int, payment_dt datetime, tax_rate numeric(10,2));
create table if not exists patient_payment_detail (detail_id int primary key, payment_id int, cpt_code_id int, units int,
    amt numeric(10,2), description varchar(100));
create table if not exists report_settings (show_amount varchar(1), show_unit_price varchar(1), show_cpt_code varchar(1),
    show_custom_msg varchar(1), show_provider_info varchar(1), show_npi varchar(1), show_license varchar(1),
    show_next_visit_dt varchar(1), show_consent varchar(1), show_sales_tax varchar(1), show_tax_rate varchar(1),
    show_patient_signature varchar(1), show_dxcodes_in_col varchar(1), show_dxcodes_in_desc varchar(1),
    show_dxcodes varchar(1), consent_msg varchar(4000), footer_height numeric(10,2), units_type varchar(2));
