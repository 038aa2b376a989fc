-- Tables read by frmMain: the company (QPessoal) and its workers (QPessoal_Trab).
-- Codes, dates (YYYY-MM-DD) and other text hold their values as the annex writes them.
CREATE TABLE QPessoal (
    IdEmp INT NOT NULL PRIMARY KEY,
    NomeEmp VARCHAR(100),
    NCTREmp VARCHAR(20)
);

CREATE TABLE QPessoal_Trab (
    IdEmp INT NOT NULL,
    IdEstabTrab INT NOT NULL,
    NLinhaTrab INT NOT NULL,
    RemBase DECIMAL(12,2),
    RUEmpresaID BIGINT NOT NULL,
    RUEstabID BIGINT NOT NULL,
    nome VARCHAR(100),
    niss VARCHAR(11),
    sexo VARCHAR(1),
    ident_reg_apli VARCHAR(20),
    data_nasc VARCHAR(10),
    data_entr_emp VARCHAR(10),
    data_ult_prom VARCHAR(10),
    tipo_contr VARCHAR(10),
    nacionalidade VARCHAR(3),
    habil_lit VARCHAR(10),
    sit_prof VARCHAR(10),
    profissao VARCHAR(10),
    irct VARCHAR(10),
    aplic_irct VARCHAR(10),
    cat_prof VARCHAR(10),
    nvl_qlf VARCHAR(10),
    rdt VARCHAR(10),
    pnt VARCHAR(10),
    dur_temp_trab VARCHAR(10),
    org_temp_trab VARCHAR(10),
    rem_devida_out DECIMAL(12,2),
    rem_paga_out DECIMAL(12,2),
    mot_rem_inf_Out VARCHAR(10),
    horas_remun_Out INT,
    sub_ref_Out DECIMAL(12,2) NOT NULL,
    sub_turn_Out DECIMAL(12,2) NOT NULL,
    out_sub_Out DECIMAL(12,2) NOT NULL,
    prest_ir_Out DECIMAL(12,2) NOT NULL,
    r_supl_Out DECIMAL(12,2) NOT NULL,
    horas_supl_Out INT,
    PRIMARY KEY (IdEmp, IdEstabTrab, NLinhaTrab)
);
