-- The pharmacy store's quotation list: its tables, and the hospital parameter it needs to start.
CREATE TABLE supplier (
    suc_code serial PRIMARY KEY,
    suc_name varchar(100) NOT NULL
);

CREATE TABLE quotation (
    quc_slno serial PRIMARY KEY,
    store_counter varchar(20) NOT NULL,
    qu_no integer NOT NULL,
    qud_date date NOT NULL,
    suc_code integer NOT NULL REFERENCES supplier,
    quc_desc varchar(200),
    qud_expiry date,
    qun_amount numeric(14, 3) NOT NULL DEFAULT 0,
    quc_cancel varchar(1) NOT NULL DEFAULT 'N'
);

CREATE TABLE quotation_item (
    quc_slno integer NOT NULL REFERENCES quotation,
    item_code varchar(20) NOT NULL
);

CREATE TABLE user_menu_rights (
    ho_code varchar(20) NOT NULL,
    user_code varchar(20) NOT NULL,
    module_code varchar(10) NOT NULL,
    menu_type varchar(1) NOT NULL,
    cmenu_uniqueid varchar(50) NOT NULL
);

-- The number of decimal places of amounts.
CREATE TABLE hospital_param (
    amount_decimals integer NOT NULL
);
INSERT INTO hospital_param VALUES (2);
