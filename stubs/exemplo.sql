-- Example data for the SQL Server stand-in: company 1, four workers in two establishments.
INSERT INTO QPessoal (IdEmp, NomeEmp, NCTREmp) VALUES (1, 'Empresa Exemplo, Lda', '500 100 200');

INSERT INTO QPessoal_Trab (IdEmp, IdEstabTrab, NLinhaTrab, RemBase, RUEmpresaID, RUEstabID, nome, niss, sexo,
    ident_reg_apli, data_nasc, data_entr_emp, data_ult_prom, tipo_contr, nacionalidade, habil_lit, sit_prof,
    profissao, irct, aplic_irct, cat_prof, nvl_qlf, rdt, pnt, dur_temp_trab, org_temp_trab, rem_devida_out,
    rem_paga_out, mot_rem_inf_Out, horas_remun_Out, sub_ref_Out, sub_turn_Out, out_sub_Out, prest_ir_Out,
    r_supl_Out, horas_supl_Out) VALUES
(1, 1, 1, 1500.00, 123456, 1001, 'Ana Silva', '11111111111', 'F', '1', '1980-03-15', '2005-09-01', '2019-01-01',
    '10', 'PT', '60', '3', '241110', '100', '1', '01', '2', '1', '0', '1', '1', 1500.00, 1500.00, '', 173, 120.50,
    0, 0, 0, 0, 0),
(1, 1, 2, 900.00, 123456, 1001, 'Bruno Costa', '22222222222', 'M', '2', '1992-07-30', '2015-02-16', '2015-02-16',
    '20', 'PT', '40', '3', '432110', '100', '1', '05', '5', '1', '0', '1', '1', 900.00, 900.00, '', 173, 110.00,
    0, 25.00, 0, 40.00, 6),
(1, 2, 1, 1200.00, 123456, 1002, 'Carla Sousa', '33333333333', 'F', '3', '1975-11-02', '2001-06-01', '2012-04-01',
    '10', 'BR', '50', '3', '331301', '100', '1', '03', '4', '1', '0', '1', '1', 1200.00, 1200.00, '', 173, 120.50,
    60.00, 0, 0, 0, 0),
(1, 2, 2, 0, 123456, 1002, 'Duarte Reis', '44444444444', 'M', '4', '2001-01-20', '2024-11-04', '2024-11-04',
    '30', 'PT', '40', '3', '522101', '100', '1', '07', '6', '1', '0', '1', '1', 0, 0, '11', 0, 0,
    0, 0, 0, 0, 0);
