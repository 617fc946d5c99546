-- Stand-in: schema of the company's Oracle database (HORARIOS, SIDECU1, SYNERO) on PostgreSQL 15 with orafce,
-- holding only the tables and columns that EnvioUnicoPT's SQL and the stand-in's operations use.
-- SIDECU1 is the web service user's own schema; HORARIOS also stands for the database link @HORARIOS.
DROP DATABASE IF EXISTS enviounico WITH (FORCE);
DROP ROLE IF EXISTS sidecu1;
CREATE ROLE sidecu1 LOGIN;
CREATE DATABASE enviounico OWNER sidecu1 ENCODING 'UTF8' TEMPLATE template0;
\connect enviounico
CREATE EXTENSION orafce;
SET ROLE sidecu1;
CREATE SCHEMA sidecu1;
CREATE SCHEMA horarios;
CREATE SCHEMA synero;
ALTER ROLE sidecu1 SET search_path = sidecu1, horarios, oracle, pg_catalog, public;
SET search_path = sidecu1, horarios, oracle, pg_catalog, public;

-- Oracle's NUMBER, DATE - DATE in days, SUM over numbers written with a decimal comma, text compared with a number
CREATE DOMAIN number AS numeric;
CREATE FUNCTION dias_entre(a timestamp, b timestamp) RETURNS numeric IMMUTABLE LANGUAGE sql
    AS 'SELECT EXTRACT(EPOCH FROM a OPERATOR(pg_catalog.-) b) / 86400';
CREATE OPERATOR - (LEFTARG = timestamp, RIGHTARG = timestamp, FUNCTION = dias_entre);
CREATE FUNCTION sumar_texto(s numeric, v text) RETURNS numeric IMMUTABLE LANGUAGE sql
    AS 'SELECT CASE WHEN v IS NULL THEN s ELSE COALESCE(s, 0) + REPLACE(v, '','', ''.'')::numeric END';
CREATE AGGREGATE sum(text) (SFUNC = sumar_texto, STYPE = numeric);
CREATE FUNCTION texto_distinto(a text, b integer) RETURNS boolean IMMUTABLE LANGUAGE sql
    AS 'SELECT a::numeric <> b';
CREATE OPERATOR <> (LEFTARG = text, RIGHTARG = integer, FUNCTION = texto_distinto);

CREATE TABLE sidecu1.instalaciones (codinstalacion numeric PRIMARY KEY, alias varchar(60), nombre varchar(100));
CREATE TABLE sidecu1.usuarios (codusuario numeric PRIMARY KEY, usuario varchar(60), contrasena varchar(60));
CREATE TABLE sidecu1.usuario_instalacion (codusuario numeric, codinstalacion numeric);
CREATE TABLE sidecu1.trabajador_horas_extra (codigo_trabajador varchar(20), fecha timestamp, concepto_libra numeric);
CREATE TABLE sidecu1.trabajadores_envio_unico (fecha timestamp, codigo_trabajador varchar(20), fecha_inicio timestamp,
    horas_contrato numeric, horas_extra numeric, horas_propuesta numeric, porcentaje numeric, dni varchar(20),
    codinstalacion numeric, horas_jc numeric, fecha_baja timestamp, numpropuesta numeric);
CREATE TABLE sidecu1.trabajadores_envio_unico_pt (codinstalacion numeric, fecha varchar(6), codigo_trabajador varchar(20),
    horas_vencimento numeric, importe_vencimento numeric, importe_bonus numeric, horas_comissiones numeric, importe_comissiones numeric);
CREATE TABLE sidecu1.nominas_pt (codigo_productor varchar(20), codigo_rubrica varchar(10), fecha_registro timestamp,
    cantidad numeric, valor_unitario numeric, retribucion numeric, centro_id numeric);
CREATE TABLE sidecu1.ausencias_pt (codigo_productor varchar(20), codigo_rubrica varchar(10), fecha_registro timestamp,
    fecha_inicial timestamp, fecha_final timestamp, cantidad numeric, importe numeric, codinstalacion numeric);

CREATE TABLE horarios.centro (centro_id numeric PRIMARY KEY);
CREATE TABLE horarios.departamento (departamento_id numeric PRIMARY KEY, nombre varchar(60));
CREATE TABLE horarios.trabajador (trabajador_id numeric PRIMARY KEY, codigo_productor varchar(20), codigo_productor_a3 varchar(20),
    nombre varchar(100), nif varchar(20), centro_id numeric, horas_trans_indefinido numeric, horas_pactadas_garantizadas numeric);
CREATE TABLE horarios.convenio_categoria (convenio_id numeric, convenio_categoria_id numeric, precio_hora_normal numeric,
    precio_hora_extra numeric, precio_hora_nocturna numeric, precio_hora_festivo numeric);
CREATE TABLE horarios.trabajador_laboral (trabajador_id numeric, fecha_inicio timestamp, fecha_fin timestamp,
    convenio_id numeric, categoria_id numeric, horas_semanales numeric);
CREATE TABLE horarios.actividad (actividad_id numeric PRIMARY KEY, nombre varchar(100), centro_id numeric, area_id numeric,
    agrupaciones_pertenece varchar(100), clave_interna numeric);
CREATE TABLE horarios.trabajador_actividad (trabajador_id numeric, actividad_id numeric, precio_hora numeric);
CREATE TABLE horarios.planificacion_sala (actividad_id numeric, fecha timestamp, duracion numeric, trabajador1_id numeric,
    trabajador2_id numeric, trabajador3_id numeric, trabajador5_id numeric, trabajador6_id numeric);
CREATE TABLE horarios.trabajador_baja2 (trabajador_id numeric, motivo varchar(100), fecha_inicio timestamp, fecha_fin timestamp);
CREATE TABLE horarios.trabajador_vacacion (trabajador_id numeric, fecha_inicio timestamp, fecha_fin timestamp);
CREATE TABLE horarios.horas_nocturnidad_detalle (trabajador_id numeric, codigo_productor varchar(20), fecha timestamp, horas numeric);
CREATE TABLE horarios.festivo_actividades (trabajador_id numeric, actividad_id numeric, fecha_inicio timestamp, duracion numeric);
CREATE TABLE horarios.cuadro_promedios_detalle (codigo_productor varchar(20), trabajador_id numeric, fecha timestamp,
    actividad_id numeric, actividad varchar(100), horas numeric, total numeric);
CREATE TABLE horarios.trabajador_contrato_libra (codigo_trabajador varchar(20), fecha_alta timestamp, fecha_baja timestamp);
CREATE TABLE horarios.trabajadores_horarios (codigo_productor varchar(20), fecha timestamp, duracion_horas numeric);
CREATE TABLE horarios.trabajador_horas_semanales (codigo_productor varchar(20), centro_id numeric, fecha_inicio timestamp,
    fecha_fin timestamp, horas_contrato numeric, horas_int1 numeric, horas_int2 numeric, horas_int3 numeric, horas_extra numeric);
CREATE TABLE horarios.horarios_validados (codinstalacion numeric, fecha_inicio timestamp, fecha_fin timestamp,
    codigo_productor varchar(20), codusuario numeric, horas numeric, fecha_validacion timestamp DEFAULT LOCALTIMESTAMP(0),
    anulacion_validacion timestamp);

CREATE TABLE synero.instalaciones (codinstalacion numeric PRIMARY KEY, alias varchar(60));
CREATE TABLE synero.empresas (codempresa numeric, codinstalacion numeric, nombre varchar(100));
CREATE TABLE synero.usuarios (codusuario numeric PRIMARY KEY, nombre varchar(60), apellidos varchar(100));
CREATE TABLE synero.gestordoc_tareas (idtarea numeric PRIMARY KEY, codinstalacion numeric, codempresa numeric,
    codusuario numeric, estado varchar(20), fechafin timestamp);
CREATE TABLE synero.gestordoc_gastosdesplazamiento (idtarea numeric, codigotrabajador varchar(20), dieta_completa numeric,
    media_dieta numeric, kilometros numeric, parking numeric, bustaxi numeric, combustible numeric, peaje numeric);
