-- Test data: company 1 with three workers; IdEstabTrab 1 and 2 are establishments 9001 and 9002.
INSERT INTO QPessoal (IdEmp, NomeEmp, NCTREmp) VALUES (1, 'Empresa de Teste, SA', '501 234 567');

INSERT INTO QPessoal_Trab (IdEmp, IdEstabTrab, NLinhaTrab, RemBase, RUEmpresaID, RUEstabID, nome, niss, sexo,
    ident_reg_apli, data_nasc, data_entr_emp, data_ult_prom, tipo_contr, nacionalidade, habil_lit, sit_prof,
    profissao, irct, aplic_irct, cat_prof, nvl_qlf, rdt, pnt, dur_temp_trab, org_temp_trab, rem_devida_out,
    rem_paga_out, mot_rem_inf_Out, horas_remun_Out, sub_ref_Out, sub_turn_Out, out_sub_Out, prest_ir_Out,
    r_supl_Out, horas_supl_Out) VALUES
(1, 2, 1, 800, 777, 9002, 'Rui Lopes', '30000000003', 'M', '3', '1990-05-05', '2020-01-02', '2020-01-02',
    '20', 'PT', '40', '3', '522101', '100', '1', '07', '6', '1', '0', '1', '1', 800, 800, '', 160, 0, 0, 0, 0, 0, 0),
(1, 1, 2, 0, 777, 9001, 'Sara Dias', '20000000002', 'F', '2', '2000-02-02', '2024-06-01', '2024-06-01',
    '30', 'PT', '50', '3', '432110', '100', '1', '05', '5', '1', '0', '1', '1', 0, NULL, '11', 0, 0, 0, 0, 0, 0, 0),
(1, 1, 1, 1000.50, 777, 9001, 'Ines Matos', '10000000001', 'F', '1', '1985-12-31', '2010-03-01', '2018-07-01',
    '10', 'PT', '60', '3', '241110', '100', '1', '01', '2', '1', '0', '1', '1', 1000.50, 1000.50, '', 173, 120.25,
    0, 0, 0, 0, 0);
