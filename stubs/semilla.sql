-- Stand-in: a small seed for the Oracle database's stand-in, November 2026 at installations 1 (LISBOA) and 2 (PORTO).
-- User ana / 1234. Workers 0001 (vacation, nights, overtime, holiday, travel expenses), 0002 (40 h contract,
-- unjustified absence, two holidays, stored commissions), 0003 (contract inside the month); at PORTO 0201 (vacations
-- across the months' turn and of one day) and 0202 (contract inside the month, night work); 0001 has a week at PORTO.
-- Activity 19 has the internal key (CLAVE_INTERNA 179742) that "Ver Detalle" leaves out.
SET ROLE sidecu1;
SET search_path = sidecu1, horarios, oracle, pg_catalog, public;

INSERT INTO instalaciones VALUES (1, 'LISBOA', 'Centro Lisboa'), (2, 'PORTO', 'Centro Porto');
INSERT INTO usuarios VALUES (5, 'ana', '1234');
INSERT INTO usuario_instalacion VALUES (5, 1), (5, 2);
INSERT INTO trabajadores_envio_unico_pt VALUES (1, '112026', '0002', 20, 400, 0, 2, 30);

INSERT INTO centro VALUES (1), (2);
INSERT INTO departamento VALUES (0, 'Sin departamento'), (1, 'Sala'), (2, 'Recepción');
INSERT INTO trabajador VALUES
    (101, '0001', '0001', 'ANA SILVA', '10000001A', 1, 20, 100),
    (102, '0002', '0002', 'BRUNO COSTA', '10000002B', 1, 40, 400),
    (103, '0003', '0003', 'CARLA DIAS', '10000003C', 1, 15, 310),
    (201, '0201', '0201', 'DIEGO LOPES', '10000201D', 2, 20, 100),
    (202, '0202', '0202', 'EVA MOTA', '10000202E', 2, 20, 100);
INSERT INTO convenio_categoria VALUES (1, 1, 8, 12, 2.5, 20), (1, 2, 9, 13, 3, 5);
INSERT INTO trabajador_laboral VALUES
    (101, '2026-01-01', '2099-12-31', 1, 1, 20),
    (102, '2025-03-01', '2099-12-31', 1, 2, 40),
    (103, '2026-11-10', '2026-11-20', 1, 1, 15),
    (201, '2026-01-01', '2099-12-31', 1, 1, 20),
    (202, '2026-11-02', '2026-11-30', 1, 1, 20);
INSERT INTO actividad VALUES (11, 'SALA FITNESS', 1, 2, '', 0), (12, 'CLASE AGUA', 1, 1, '', 0), (21, 'SALA PORTO', 2, 2, '', 0),
    (19, 'ACTIVIDAD INTERNA', 1, 2, '', 179742);
INSERT INTO trabajador_actividad VALUES (101, 11, 10), (101, 12, 12), (102, 11, 9), (103, 11, 10), (201, 21, 8);
-- actividad, fecha, minutos, trabajador 1, 2, 3 (horas extra), 5, 6
INSERT INTO planificacion_sala VALUES
    (11, '2026-11-02 09:00', 240, 101, NULL, NULL, NULL, NULL),
    (11, '2026-11-03 09:00', 360, 101, NULL, NULL, NULL, NULL),
    (11, '2026-11-04 09:00', 180, 101, NULL, NULL, NULL, NULL),
    (12, '2026-11-05 09:00', 90, 101, NULL, NULL, NULL, NULL),
    (11, '2026-11-06 18:00', 120, NULL, NULL, 101, NULL, NULL),
    (12, '2026-11-07 18:00', 60, NULL, NULL, 101, NULL, NULL),
    (11, '2026-11-02 14:00', 480, NULL, 102, NULL, NULL, NULL),
    (11, '2026-11-09 14:00', 480, NULL, 102, NULL, NULL, NULL),
    (11, '2026-11-10 14:00', 240, NULL, 102, NULL, NULL, NULL),
    (11, '2026-11-12 09:00', 300, NULL, NULL, NULL, 103, NULL),
    (11, '2026-11-13 09:00', 120, NULL, NULL, NULL, NULL, 103),
    (11, '2026-11-25 09:00', 60, NULL, NULL, NULL, 103, NULL),
    (21, '2026-11-02 09:00', 120, 201, NULL, NULL, NULL, NULL);
INSERT INTO trabajador_baja2 VALUES (102, 'AUSÊNCIA NÃO RETRIBUÍDA', '2026-11-10', '2026-11-10');
INSERT INTO trabajador_vacacion VALUES (101, '2026-11-16', '2026-11-20'), (201, '2026-10-26', '2026-11-01'), (201, '2026-11-30', '2026-11-30');
INSERT INTO horas_nocturnidad_detalle VALUES (101, '0001', '2026-11-03', 2), (101, '0001', '2026-11-04', 1.5), (102, '0002', '2026-11-09', 1),
    (202, '0202', '2026-11-10', 2);
INSERT INTO festivo_actividades VALUES (101, 11, '2026-11-01 10:00', 180), (102, 11, '2026-11-01 10:00', 120), (102, 11, '2026-11-08 10:00', 60);
INSERT INTO trabajadores_horarios VALUES
    ('0001', '2026-11-02', 4), ('0001', '2026-11-03', 6), ('0001', '2026-11-03', 0.5), ('0001', '2026-11-05', 5.5);
INSERT INTO trabajador_horas_semanales VALUES
    ('0001', 1, '2026-11-02', '2026-11-08', 10, 2, NULL, NULL, 0),
    ('0001', 1, '2026-11-09', '2026-11-15', 8, NULL, NULL, NULL, 0),
    ('0001', 2, '2026-11-30', '2026-12-06', 4, NULL, NULL, NULL, 0);
INSERT INTO horarios_validados (codinstalacion, fecha_inicio, fecha_fin, codigo_productor, codusuario, horas, fecha_validacion)
    VALUES (1, '2026-11-02', '2026-11-08', '0001', 5, 12, '2026-11-09 10:00');

INSERT INTO synero.instalaciones VALUES (1, 'LISBOA');
INSERT INTO synero.empresas VALUES (7, 1, 'EMPRESA LISBOA');
INSERT INTO synero.usuarios VALUES (5, 'Ana', 'Silva');
INSERT INTO synero.gestordoc_tareas VALUES (1001, 1, 7, 5, 'Finalizada', '2026-11-20'), (1002, 1, 7, 5, 'Pendiente', '2026-11-21');
INSERT INTO synero.gestordoc_gastosdesplazamiento VALUES (1001, '0001', 20, 10, 15.5, 3, 4, 0, 2.5), (1002, '0001', 100, 0, 0, 0, 0, 0, 0);
