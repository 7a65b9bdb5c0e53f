-- Reference data the program reads with fixed ids and that no screen writes, one company (1) and its
-- administrator. Load after db/schema.sql. Ids are given explicitly; the identity sequences are
-- moved past them at the end.

-- ---------------------------------------------------------------------------------------------
-- Global texts (DescripcionModificada rows without company): profiles 1-13 (ids 1-13), risk levels
-- (21-24), control types (31-33), audit activities and schedule activities (41-48).
-- ---------------------------------------------------------------------------------------------
INSERT INTO DescripcionModificada (idDescripcion, idEmpresa, texto) VALUES
 (1, NULL, 'Administrador del sistema'),
 (2, NULL, 'Administrador de empresa'),
 (3, NULL, 'Coordinador de riesgos'),
 (4, NULL, 'Evaluador de riesgos'),
 (5, NULL, 'Consulta de consolidados'),
 (6, NULL, 'Solo consulta'),
 (7, NULL, 'Administrador RERO'),
 (8, NULL, 'Registrador RERO'),
 (9, NULL, 'Usuario ejecutivo BCP'),
 (10, NULL, 'Responsable de guías BCP'),
 (11, NULL, 'Auditor líder'),
 (12, NULL, 'Auditor'),
 (13, NULL, 'Administrador de auditoría'),
 (21, NULL, 'Muy alto'),
 (22, NULL, 'Alto'),
 (23, NULL, 'Aceptable'),
 (24, NULL, 'Grave'),
 (31, NULL, 'Preventivo'),
 (32, NULL, 'Detectivo'),
 (33, NULL, 'Correctivo'),
 (41, NULL, 'Revisión documental'),
 (42, NULL, 'Entrevistas'),
 (43, NULL, 'Pruebas de cumplimiento'),
 (44, NULL, 'Visita a oficinas'),
 (45, NULL, 'Reunión de apertura'),
 (46, NULL, 'Trabajo de campo'),
 (47, NULL, 'Elaboración del informe'),
 (48, NULL, 'Reunión de cierre');

-- Profiles: the IdPerfil values the code compares (Login.aspx.vb start pages, 6 = read only,
-- 11/12 = auditors).
INSERT INTO Perfil (idPerfil, idDescripcionPerfil)
SELECT n, n FROM generate_series(1, 13) n;

-- Risk levels and their colours (the four colours the pages and reports recognise). Ordered by
-- idNivel * 2 with naranja at 3 (DaoCriticidad): rojo, naranja, amarillo, verde.
INSERT INTO NivelRiesgo (idNivel, colorNivel, idDescripcion, codigo) VALUES
 (1, 'rojo', 21, 'MA'),
 (2, 'amarillo', 22, 'A'),
 (3, 'verde', 23, 'AC'),
 (4, 'naranja', 24, 'G');

INSERT INTO TipoControl (idTipo, idDescripcion) VALUES (1, 31), (2, 32), (3, 33);

-- Audit activities (tipoAuditoria 1 = internal, 2 = external) and schedule activities.
INSERT INTO ActividadAuditoria (idActividadAuditoria, idDescripcion, seleccion, tipoAuditoria) VALUES
 (1, 41, false, 1), (2, 42, false, 1), (3, 43, false, 1), (4, 44, false, 1),
 (5, 41, false, 2), (6, 42, false, 2), (7, 43, false, 2), (8, 44, false, 2);
INSERT INTO ActividadCronograma (idActividadCronograma, idDescripcion) VALUES (1, 45), (2, 46), (3, 47), (4, 48);

-- ---------------------------------------------------------------------------------------------
-- Evaluation method 1 and its scales (5 x 5).
-- ---------------------------------------------------------------------------------------------
INSERT INTO MetodoEvaluacion (idMetodo, nombreMetodo, codigo) VALUES (1, 'Matriz de probabilidad e impacto 5x5', 'M5X5');
INSERT INTO Modelo (idModelo, descripcionModelo) VALUES (1, 'Modelo de control estándar');
INSERT INTO TipoEstudio (idTipoEstudio, nombre) VALUES (1, 'Aplicación'), (2, 'Tecnología de información'), (3, 'Infraestructura tecnológica'), (4, 'Proceso');
INSERT INTO OrigenSistema (idOrigenSistema, origenSistema) VALUES (1, 'Desarrollo propio'), (2, 'Adquirido'), (3, 'Tercerizado');
INSERT INTO TipoAlerta (idTipoAlerta, tipoAlerta) VALUES (1, 'Recordatorio'), (2, 'Vencimiento');
INSERT INTO TipoCapitulo (idTipoCapitulo, nombreTipoCapitulo) VALUES (1, 'Norma'), (2, 'Control');
INSERT INTO Respuesta (idRespuesta, valorRespuesta) VALUES (1, 0), (2, 1), (3, 2), (4, 3), (5, 4), (6, 5);

INSERT INTO Probabilidad (idProbabilidad, idMetodo, valorProbabilidad) SELECT n, 1, n FROM generate_series(1, 5) n;
INSERT INTO Impacto (idImpacto, idMetodo, valorImpacto) SELECT n, 1, n FROM generate_series(1, 5) n;
-- Inherent-risk levels 1-5 and their colour level.
INSERT INTO RiesgoInherente (idRiesgo, idMetodo, valorRiesgoInherente, idNivel) VALUES
 (1, 1, 1, 3), (2, 1, 2, 3), (3, 1, 3, 2), (4, 1, 4, 4), (5, 1, 5, 1);
-- Probability x impact -> inherent-risk level.
INSERT INTO Criticidad (idProbabilidad, idImpacto, valorCriticidad, idRiesgo)
SELECT p, i, p * i, CASE WHEN p * i <= 3 THEN 1 WHEN p * i <= 6 THEN 2 WHEN p * i <= 12 THEN 3 WHEN p * i <= 16 THEN 4 ELSE 5 END
FROM generate_series(1, 5) p, generate_series(1, 5) i;
-- Existing-protection levels 1-5 (ids equal values, as the code compares them interchangeably); the strongest
-- protection (1) has the acceptable colour level, the weakest (5) the worst.
INSERT INTO ProtExistenteRiesgoResidual (idProteccion, idMetodo, valorProteccion, idNivel) VALUES
 (1, 1, 1, 3), (2, 1, 2, 3), (3, 1, 3, 2), (4, 1, 4, 4), (5, 1, 5, 1);
-- Percentage bands covering 0-100 without gaps (inclusive limits); protection value 1 is the
-- highest band, the one the plans treat as acceptable (Enumerados.ValorProteccion.DentroDeLoAceptable).
INSERT INTO PorcentajePe (idPorcentaje, idProteccion, idNivel, limiteInferior, limiteSuperior) VALUES
 (1, 1, 3, 80.0000000001, 100), (2, 2, 3, 60.0000000001, 80), (3, 3, 2, 40.0000000001, 60), (4, 4, 4, 20.0000000001, 40), (5, 5, 1, 0, 20);
-- Residual-risk matrix: ejeY = inherent-risk value, ejeX = protection position (1 = strongest).
INSERT INTO Semaforo (idMetodo, ejeX, ejeY, color)
SELECT 1, x, y, CASE WHEN y + x - 6 >= 2 THEN 'rojo' WHEN y + x - 6 = 1 THEN 'naranja' WHEN y + x - 6 = 0 THEN 'amarillo' ELSE 'verde' END
FROM generate_series(1, 5) x, generate_series(1, 5) y;

-- Cost-benefit efficiency table.
INSERT INTO Costo (idCosto, idDescripcion, significadoCosto, valor) VALUES
 (1, 34, 'Bajo', 1), (2, 35, 'Medio', 2), (3, 36, 'Alto', 3);
INSERT INTO Beneficio (idBeneficio, significadoBeneficio) VALUES (1, 'Bajo'), (2, 'Medio'), (3, 'Alto');
INSERT INTO Eficiencia (idEficiencia, idBeneficio, idCosto, relacionBeneficioCosto)
SELECT (b - 1) * 3 + c, b, c, CASE WHEN b > c THEN 'Eficiente' WHEN b = c THEN 'Aceptable' ELSE 'Ineficiente' END
FROM generate_series(1, 3) b, generate_series(1, 3) c;
INSERT INTO ImpactoCategoriaRiesgo (idImpactoCategoria, valor, porcentaje, textoImpactoCategoria) VALUES
 (1, 1, '20', 'Insignificante'), (2, 2, '40', 'Menor'), (3, 3, '60', 'Moderado'), (4, 4, '80', 'Mayor'), (5, 5, '100', 'Catastrófico');

-- ---------------------------------------------------------------------------------------------
-- Company 1, its session quota (rental mode) and its administrator (login admin, password admin,
-- stored as Crypto.Encriptar(password, login) = Base64(MD5(UTF-8 "admin" + "admin"))).
-- ---------------------------------------------------------------------------------------------
INSERT INTO SECTORECONOMICO (IDSECTOR, NOMBRESECTOR, DESCRIPCIONSECTOR) VALUES (1, 'Financiero', 'Sector financiero'), (2, 'Servicios', 'Sector de servicios'), (3, 'Industria', 'Sector industrial');
INSERT INTO TipoEmpresa (idTipoEmpresa, nombreTipoEmpresa) VALUES (1, 'Privada'), (2, 'Pública');
INSERT INTO Empresa (idEmpresa, nombreEmpresa, descripcionEmpresa, codigo, idSector, idTipoEmpresa, fechaConstitucion,
                     direccionPrincipal, telefono, idMetodo, logo)
VALUES (1, 'Empresa de demostración', 'Empresa inicial', 'EMP1', 1, 1, '2000-01-01', 'Calle 1', '0000000', 1, '~/Imagenes/logo.png');
INSERT INTO CurEmpresa (idCurEmpresa, idEmpresa, ses) VALUES (1, 1, 5);
INSERT INTO Usuario (idUsuario, login, password, nombreUsuario, apellidoUsuario, idEmpresa, idPerfil, email, activo,
                     debeCambiarPassword, fechaUltimoLogin, fechaUltimoCambioPassword, vencimientoPassword, cedula)
VALUES (1, 'admin', '9v3/5IyQjesPTDvTbAMucg==', 'Administrador', 'del sistema', 1, 1, 'admin@localhost', true,
        false, NULL, localtimestamp, 3650, '0');

-- ---------------------------------------------------------------------------------------------
-- Company 1's wording of the scales and its catalogues (DescripcionModificada rows of company 1,
-- ids from 101). The company rows keep the ids of the global rows they name, as the SQL joins
-- EstudioAmenaza.idRiesgoInherente both to RiesgoInherente.idRiesgo and to
-- RiesgoInherenteEmpresa.idRiesgoInherenteEmpresa.
-- ---------------------------------------------------------------------------------------------
INSERT INTO DescripcionModificada (idDescripcion, idEmpresa, texto) VALUES
 (101, 1, 'Rara vez'), (102, 1, 'Improbable'), (103, 1, 'Posible'), (104, 1, 'Probable'), (105, 1, 'Casi seguro'),
 (111, 1, 'Insignificante'), (112, 1, 'Menor'), (113, 1, 'Moderado'), (114, 1, 'Mayor'), (115, 1, 'Catastrófico'),
 (121, 1, 'Muy bajo'), (122, 1, 'Bajo'), (123, 1, 'Medio'), (124, 1, 'Alto'), (125, 1, 'Muy alto'),
 (131, 1, 'Nula'), (132, 1, 'Baja'), (133, 1, 'Media'), (134, 1, 'Alta'), (135, 1, 'Muy alta'),
 (141, 1, 'Muy alto'), (142, 1, 'Alto'), (143, 1, 'Medio'), (144, 1, 'Bajo'), (145, 1, 'Muy bajo'),
 (151, 1, 'Una vez cada cinco años'), (152, 1, 'Una vez al año'), (153, 1, 'Una vez al semestre'), (154, 1, 'Una vez al mes'), (155, 1, 'Una vez a la semana'),
 (161, 1, 'Manual'), (162, 1, 'Semiautomático'), (163, 1, 'Automático'),
 (171, 1, 'Baja'), (172, 1, 'Media'), (173, 1, 'Alta'),
 (181, 1, 'Pendiente'), (182, 1, 'En ejecución'), (183, 1, 'Terminada'),
 (191, 1, 'Baja'), (192, 1, 'Media'), (193, 1, 'Alta'),
 (201, 1, 'Evitar'), (202, 1, 'Reducir'), (203, 1, 'Transferir'), (204, 1, 'Aceptar'),
 (211, 1, 'Abierto'), (212, 1, 'Controlado'), (213, 1, 'Cerrado'),
 (221, 1, 'Manejable'), (222, 1, 'Poco manejable'), (223, 1, 'No manejable'),
 (231, 1, 'Efectivo'), (232, 1, 'Parcialmente efectivo'), (233, 1, 'No efectivo'),
 (241, 1, 'No se cumple'), (242, 1, 'Se cumple muy poco'), (243, 1, 'Se cumple parcialmente'), (244, 1, 'Se cumple en buena medida'), (245, 1, 'Se cumple casi siempre'), (246, 1, 'Se cumple siempre'),
 (251, 1, 'N/A'), (252, 1, '1'), (253, 1, '2'), (254, 1, '3'), (255, 1, '4'), (256, 1, '5');

INSERT INTO ProbabilidadEmpresa (idProbabilidadEmpresa, idEmpresa, idProbabilidad, idDescripcion) SELECT n, 1, n, 100 + n FROM generate_series(1, 5) n;
INSERT INTO ImpactoEmpresa (idImpactoEmpresa, idEmpresa, idImpacto, idDescripcion) SELECT n, 1, n, 110 + n FROM generate_series(1, 5) n;
INSERT INTO RiesgoInherenteEmpresa (idRiesgoInherenteEmpresa, idEmpresa, idRiesgo, idDescripcion) SELECT n, 1, n, 120 + n FROM generate_series(1, 5) n;
INSERT INTO ProtExistenteRiesgoResidualEmpresa (idProteccionEmpresa, idEmpresa, idProteccion, idDescripcionPE, idDescripcionRR)
SELECT n, 1, n, 136 - n, 146 - n FROM generate_series(1, 5) n;
INSERT INTO FrecuenciaOcurrenciaEmpresa (idFrecuencia, idEmpresa, idProbabilidad, idDescripcion, numeroVecesAno) VALUES
 (1, 1, 1, 151, 0.2), (2, 1, 2, 152, 1), (3, 1, 3, 153, 2), (4, 1, 4, 154, 12), (5, 1, 5, 155, 52);
-- Control classes (clase 1 automatic, 2 manual, as the DAOs' automatic/manual control lists filter) and effectiveness.
INSERT INTO ClaseControl (idClase, idEmpresa, idDescripcion, clase, valorClase) VALUES
 (1, 1, 161, 2, 1), (2, 1, 162, 2, 2), (3, 1, 163, 1, 3);
INSERT INTO EfectividadControl (idEfectividadControl, idEmpresa, idDescripcion, valorEfectividad) VALUES
 (1, 1, 171, 1), (2, 1, 172, 2), (3, 1, 173, 3);
-- Action states: the pages give a new action valorRecomendacion 3 (pending) and take 5 as finished.
INSERT INTO EstadoRecomendacion (idEstadoAccion, idEmpresa, idDescripcion, valorRecomendacion) VALUES
 (1, 1, 181, 3), (2, 1, 182, 2), (3, 1, 183, 5);
INSERT INTO PrioridadAccionTratamiento (idPrioridad, idEmpresa, idDescripcion) VALUES (1, 1, 191), (2, 1, 192), (3, 1, 193);
INSERT INTO AlternativaTratamiento (idAlternativa, idEmpresa, idDescripcion) VALUES (1, 1, 201), (2, 1, 202), (3, 1, 203), (4, 1, 204);
INSERT INTO EstadoRiesgo (idEstadoRiesgo, idEmpresa, idDescripcion) VALUES (1, 1, 211), (2, 1, 212), (3, 1, 213);
INSERT INTO ManejabilidadRiesgoResidual (idManejabilidad, idEmpresa, idDescripcion) VALUES (1, 1, 221), (2, 1, 222), (3, 1, 223);
INSERT INTO EfectividadTratamiento (idEfectividad, idEmpresa, idDescripcion) VALUES (1, 1, 231), (2, 1, 232), (3, 1, 233);
-- Guide answers 0-5 (valorRespuesta), with their wording and abbreviation.
INSERT INTO RespuestaEmpresa (idRespuestaEmpresa, idEmpresa, idRespuesta, idDescripcion, idDescripcionA)
SELECT n, 1, n, 240 + n, 250 + n FROM generate_series(1, 6) n;
INSERT INTO FactorCostoControl (idFactorCostoControl, idEmpresa, idCosto, valorInicial, valorFinal) VALUES
 (1, 1, 1, 0, 1000000), (2, 1, 2, 1000000.01, 10000000), (3, 1, 3, 10000000.01, 2000000000);
-- Loss type 1 is the monetary one the range queries single out (DaoRangoPerdida).
INSERT INTO TipoImpacto (idTipoImpacto, descripcion, detalleDescripcion) VALUES (1, 'Económico', 'Pérdida económica');

-- ---------------------------------------------------------------------------------------------
-- Site map (003 SqlSiteMapProvider: every Pagina row is a node under one root; a user sees the
-- nodes of his profile's PaginaPerfil rows, and Logout always). Entry pages of the site's areas,
-- in the folders their links use; rutaCompleta is the URL from the site root.
-- ---------------------------------------------------------------------------------------------
INSERT INTO Pagina (idPagina, nombre, rutaCompleta) VALUES
 (1, 'Empresas', '/Configuracion/ListarEmpresas.aspx'),
 (2, 'Estudios de riesgo', '/Configuracion/ListarEstudios.aspx'),
 (3, 'Elementos de configuración', '/Configuracion/ElementosConfiguracionSistema.aspx'),
 (4, 'Usuarios', '/Configuracion/ListarUsuarios.aspx'),
 (5, 'Riesgo operativo (RERO)', '/RERO/PaginaRERO.aspx'),
 (6, 'Mantenimiento RERO', '/RERO/MantenimientoRERO.aspx'),
 (7, 'Continuidad del negocio (BCP)', '/BCP/PaginaPrincipalBCP.aspx'),
 (8, 'Mantenimiento BCP', '/BCP/MantenimientoBCP.aspx'),
 (9, 'Responder guías BCP', '/BCP/ResponderGuiaBcp.aspx'),
 (10, 'Consolidado de riesgo', '/ConsolidadoRiesgo/SeleccionVistaConsolidadoRiesgo.aspx'),
 (11, 'Auditoría', '/PlaneacionAuditoria/PaginaPrincipalAuditoria.aspx'),
 (12, 'Pistas de cambios', '/Configuracion/RastrosCambiosBD.aspx'),
 (13, 'Copias de seguridad', '/Configuracion/Backups.aspx'),
 (14, 'Temas de ayuda', '/Configuracion/ListarTemasAyuda.aspx'),
 (15, 'Ayuda', '/Ayuda.aspx'),
 (16, 'Cambiar contraseña', '/Configuracion/contrasena.aspx'),
 (17, 'Salir', '/Logout.aspx');

-- Pages per profile: 1 every page; the others the pages of their start page's area. The guide answers (9)
-- open on the signed-in user's office for profile 10 only (others reach them from the BCP monitoring).
INSERT INTO PaginaPerfil (idPerfil, idPagina)
SELECT 1, idPagina FROM Pagina WHERE idPagina <> 9
UNION ALL SELECT p, g FROM (VALUES
 (2, 1), (2, 2), (2, 3), (2, 4), (2, 12), (2, 15), (2, 16), (2, 17),
 (3, 1), (3, 2), (3, 3), (3, 10), (3, 12), (3, 15), (3, 16), (3, 17),
 (4, 2), (4, 15), (4, 16), (4, 17),
 (5, 10), (5, 15), (5, 16), (5, 17),
 (6, 1), (6, 2), (6, 3), (6, 5), (6, 7), (6, 10), (6, 11), (6, 15), (6, 16), (6, 17),
 (7, 5), (7, 6), (7, 15), (7, 16), (7, 17),
 (8, 5), (8, 15), (8, 16), (8, 17),
 (9, 7), (9, 8), (9, 15), (9, 16), (9, 17),
 (10, 9), (10, 15), (10, 16), (10, 17),
 (11, 1), (11, 11), (11, 15), (11, 16), (11, 17),
 (12, 1), (12, 11), (12, 15), (12, 16), (12, 17),
 (13, 1), (13, 2), (13, 11), (13, 12), (13, 15), (13, 16), (13, 17)) v(p, g);
-- The site map's root node, key 0, which SqlSiteMapProvider builds itself: every profile reaches it.
INSERT INTO PaginaPerfil (idPerfil, idPagina) SELECT p, 0 FROM generate_series(1, 13) p;

-- ---------------------------------------------------------------------------------------------
-- State machine (008 MaquinaDeEstados): the two processes the code names (005 Estados.vb) and their
-- states, the names the code passes to ActualizarEstadoInstancia / ObtenerEstadoInstancia / ObtenerMenu /
-- UltimoEstadoTerminado. Each process has one root state; its first child names it as parent and the
-- other children follow as a chain of idEstadoSiguiente (DaoProceso loads a sibling chain through
-- Siguiente, so only the first child carries idEstadoPadre). Ids follow the order of Estados.vb, as
-- CorregirEstados reopens the states with an id above a menu state. Labels are DescripcionModificada
-- rows 1001 on; destino is the page of the same name where one exists.
-- ---------------------------------------------------------------------------------------------
INSERT INTO DescripcionModificada (idDescripcion, idEmpresa, texto) VALUES
 (1001, NULL, 'Etapas metodologia gestion riesgos'),
 (1002, NULL, 'Establecer marco referencia'),
 (1003, NULL, 'Valorar riesgos potenciales'),
 (1004, NULL, 'Elaborar mapa de riesgos'),
 (1005, NULL, 'Seleccion controles necesarios'),
 (1006, NULL, 'Definir especificaciones para implantar controles'),
 (1007, NULL, 'Elaborar guias autocontrol'),
 (1008, NULL, 'Monitoreo riesgo'),
 (1009, NULL, 'Caracterizacion estudio'),
 (1010, NULL, 'Ingresar datos ficha'),
 (1011, NULL, 'Caracterizacion estudio a'),
 (1012, NULL, 'Caracterizacion estudio b'),
 (1013, NULL, 'Ficha tecnica a'),
 (1014, NULL, 'Ficha tecnica b'),
 (1015, NULL, 'Ficha tecnica c'),
 (1016, NULL, 'Clases de riesgos aplicables'),
 (1017, NULL, 'Priorizar clases riesgo'),
 (1018, NULL, 'Identificar riesgos criticos'),
 (1019, NULL, 'Asignar amenzas a riesgos'),
 (1020, NULL, 'Establecer relacion amenazas riesgos'),
 (1021, NULL, 'Documentacion amenazas'),
 (1022, NULL, 'Seleccionar alternativa tratamiento amenaza'),
 (1023, NULL, 'Reportes riesgo inherente'),
 (1024, NULL, 'Perfil riesgo inherente'),
 (1025, NULL, 'Seleccion riesgos aplicables'),
 (1026, NULL, 'Seleccionar riesgos criticos'),
 (1027, NULL, 'Categoria riesgo'),
 (1028, NULL, 'Area organizacional'),
 (1029, NULL, 'Escenario'),
 (1030, NULL, 'Categoria riesgo pri'),
 (1031, NULL, 'Dependencia pri'),
 (1032, NULL, 'Escenario pri'),
 (1033, NULL, 'Riesgo inherente agente'),
 (1034, NULL, 'Segmento'),
 (1035, NULL, 'Seleccion alternativa tratamiento amenaza'),
 (1036, NULL, 'Matriz escenarios vs areas organizacionales'),
 (1037, NULL, 'Matriz escenarios vs categorias riesgo'),
 (1038, NULL, 'Matriz areas organizacionales vs categorias riesgo'),
 (1039, NULL, 'Matrices de riesgo'),
 (1040, NULL, 'Objetivos control escenarios'),
 (1041, NULL, 'Objetivos control amenazas'),
 (1042, NULL, 'Escenarios dependencias'),
 (1043, NULL, 'Escenarios riesgos'),
 (1044, NULL, 'Dependencias riesgos'),
 (1045, NULL, 'Establecer relacion objetivos control con escenarios'),
 (1046, NULL, 'Establecer relacion objetivos control con amenazas'),
 (1047, NULL, 'Identificar controles necesarios'),
 (1048, NULL, 'Evaluar proteccion ofrecida'),
 (1049, NULL, 'Evaluar controles en dependencias'),
 (1050, NULL, 'Evaluar satisfaccion objetivos de control'),
 (1051, NULL, 'Opinion disenador'),
 (1052, NULL, 'Situacion actual proteccion ofrecida'),
 (1053, NULL, 'Plan manejo del riesgo residual'),
 (1054, NULL, 'Evaluacion amenazas despues de controles'),
 (1055, NULL, 'Reportes etapa cuatro'),
 (1056, NULL, 'Evaluar proteccion ofrecida por controles'),
 (1057, NULL, 'Definicion del plan'),
 (1058, NULL, 'Planeacion seguimiento'),
 (1059, NULL, 'Ejecutar seguimiento'),
 (1060, NULL, 'Ejecutar seg'),
 (1061, NULL, 'Distribucion de controles por dependencias'),
 (1062, NULL, 'Distribucion de controles en objetivos de control'),
 (1063, NULL, 'Ver situacion actual'),
 (1064, NULL, 'Ingresar accion de tratamiento'),
 (1065, NULL, 'Planear seguimiento'),
 (1066, NULL, 'Encargados'),
 (1067, NULL, 'Alertas'),
 (1068, NULL, 'Alcance de controles'),
 (1069, NULL, 'Analisis costo beneficio'),
 (1070, NULL, 'Analisis costo efectividad'),
 (1071, NULL, 'Definir especificaciones de controles'),
 (1072, NULL, 'Ac por escenario'),
 (1073, NULL, 'Ac por area'),
 (1074, NULL, 'Ac por estudio'),
 (1075, NULL, 'Analisis beneficio controles'),
 (1076, NULL, 'Analisis efectividad controles'),
 (1077, NULL, 'Definir especificaciones'),
 (1078, NULL, 'Elaborar guias de autocontrol'),
 (1079, NULL, 'Consulta monitoreo sgr'),
 (1080, NULL, 'Valorar p ey rr'),
 (1081, NULL, 'Seguimiento'),
 (1082, NULL, 'Abrir monitoreo'),
 (1083, NULL, 'Guia autoaseguramiento'),
 (1084, NULL, 'Plan mejoramiento'),
 (1085, NULL, 'Amenazas sin controles'),
 (1086, NULL, 'Seleccionar oficinas'),
 (1087, NULL, 'Responder guia autoaseguramiento'),
 (1088, NULL, 'Imprimir guia diligenciada'),
 (1089, NULL, 'Analisis incumplimientos'),
 (1090, NULL, 'Valorar p ey rr por dependencia'),
 (1091, NULL, 'Valorar p ey rr por oficinas'),
 (1092, NULL, 'Valorar p ey rr por escenario'),
 (1093, NULL, 'Valorar p ey rr por riesgo'),
 (1094, NULL, 'Valorar p ey rrp erfile riesgo por categorias'),
 (1095, NULL, 'Definir impacto amenaza'),
 (1096, NULL, 'Planear seguimiento7'),
 (1097, NULL, 'Ingresar accion correctiva'),
 (1098, NULL, 'Diseñar acciones correctivas'),
 (1099, NULL, 'Ingresar encargados'),
 (1100, NULL, 'Ejecutar seguimiento monitoreo'),
 (1101, NULL, 'Seleccionar las oficinas'),
 (1102, NULL, 'Responder guia de autoaseguramiento'),
 (1103, NULL, 'Analisis de incumplimientos'),
 (1104, NULL, 'Valorar p ey rr historicos'),
 (1105, NULL, 'Ejecutar seguimiento7'),
 (1106, NULL, 'Generar manual adminriesgos'),
 (1107, NULL, 'Comp historicos'),
 (1108, NULL, 'Ver comp exp riesgo'),
 (1109, NULL, 'Ingresar opinion del disenador'),
 (1110, NULL, 'Monitoreo bcp'),
 (1111, NULL, 'Monitoreo cumplimiento bcp'),
 (1112, NULL, 'Abrir monitoreo bcp'),
 (1113, NULL, 'Guia cumplimiento bcp'),
 (1114, NULL, 'Sel ofic bcp'),
 (1115, NULL, 'Responder guia cumpl'),
 (1116, NULL, 'Imprimir guia bcp'),
 (1117, NULL, 'Anal imcp bcp'),
 (1118, NULL, 'Valorar p ey rr bcp'),
 (1119, NULL, 'Valorar pey rr tipo area'),
 (1120, NULL, 'Valorar pey rr area'),
 (1121, NULL, 'Valorar pey rr escenario'),
 (1122, NULL, 'Valor pey rr categoria'),
 (1123, NULL, 'Historicos pe bcp'),
 (1124, NULL, 'Ver exposicion riesgo'),
 (1125, NULL, 'Exp por tipo area'),
 (1126, NULL, 'Exp por area'),
 (1127, NULL, 'Exp por escenario'),
 (1128, NULL, 'Plan mejoramiento bcp'),
 (1129, NULL, 'Def acciones correctivas'),
 (1130, NULL, 'Planear seg bcp'),
 (1131, NULL, 'Ejecutar seg bcp'),
 (1132, NULL, 'Ver acc corr sin implat'),
 (1133, NULL, 'Resultados monitoreo bcp'),
 (1134, NULL, 'Historico monitoreo bcp'),
 (1135, NULL, 'Historico expo riesgo');
INSERT INTO ME_Estado (idEstado, nombre, idDescripcionDestino, destino, imagen, cadenaJerarquia, idEstadoPadre, idEstadoSiguiente, idSiguientePendiente, opcional, opcionalPeroSiIngresaObliatorio) VALUES
 (1, 'EtapasMetodologiaGestionRiesgos', 1001, '', '', '1', NULL, NULL, 0, false, false),
 (2, 'EstablecerMarcoReferencia', 1002, 'EstablecerMarcoReferencia.aspx', '', '1.1', 1, 3, 16, false, false),
 (3, 'ValorarRiesgosPotenciales', 1003, 'ValorarRiesgosPotenciales.aspx', '', '1.2', NULL, 4, 36, false, false),
 (4, 'ElaborarMapaDeRiesgos', 1004, 'ElaborarMapaDeRiesgos.aspx', '', '1.3', NULL, 5, 5, false, false),
 (5, 'SeleccionControlesNecesarios', 1005, 'SeleccionControlesNecesarios.aspx', '', '1.4', NULL, 6, 6, false, false),
 (6, 'DefinirEspecificacionesParaImplantarControles', 1006, '', '', '1.5', NULL, 7, 7, false, false),
 (7, 'ElaborarGuiasAutocontrol', 1007, '', '', '1.6', NULL, 8, 8, false, false),
 (8, 'MonitoreoRiesgo', 1008, '', '', '1.7', NULL, 106, 106, false, false),
 (9, 'CaracterizacionEstudio', 1009, 'CaracterizacionEstudio.aspx', '', '1.1.1', 2, 10, 10, false, false),
 (10, 'IngresarDatosFicha', 1010, 'FichaTecnicaEGRA.aspx', '', '1.1.2', NULL, NULL, 16, true, false),
 (11, 'CaracterizacionEstudioA', 1011, '', '', '1.1.1.1', 9, 12, 12, false, false),
 (12, 'CaracterizacionEstudioB', 1012, '', '', '1.1.1.2', NULL, NULL, 10, false, false),
 (13, 'FichaTecnicaA', 1013, '', '', '1.1.2.1', 10, 14, 14, false, false),
 (14, 'FichaTecnicaB', 1014, '', '', '1.1.2.2', NULL, 15, 15, false, false),
 (15, 'FichaTecnicaC', 1015, '', '', '1.1.2.3', NULL, NULL, 0, false, false),
 (16, 'SeleccionRiesgosAplicables', 1025, 'SeleccionRiesgosAplicables.aspx', '', '1.2.1', 3, 17, 17, false, false),
 (17, 'PriorizarClasesRiesgo', 1017, 'SeleccionarMetPriorizacionCRiesgos.aspx', '', '1.2.2', NULL, 18, 18, true, false),
 (18, 'SeleccionarRiesgosCriticos', 1026, 'SeleccionRiesgosCriticos.aspx', '', '1.2.3', NULL, 19, 19, false, false),
 (19, 'AsignarAmenzasARiesgos', 1019, 'ListarRiesgosEstudio.aspx', '', '1.2.4', NULL, 21, 21, false, false),
 (20, 'EstablecerRelacionAmenazasRiesgos', 1020, '', '', '1.2.4.1', 19, NULL, 21, false, false),
 (21, 'DocumentacionAmenazas', 1021, 'ListarAmenazasEstudio.aspx', '', '1.2.5', NULL, 23, 23, false, false),
 (22, 'SeleccionarAlternativaTratamientoAmenaza', 1022, '', '', '1.21', NULL, 107, 36, false, false),
 (23, 'ReportesRiesgoInherente', 1023, 'SeleccionarReporteRI.aspx', '', '1.2.6', NULL, 24, 30, false, false),
 (24, 'PerfilRiesgoInherente', 1024, 'SeleccionarPerfilRI.aspx', '', '1.2.7', NULL, 35, 35, false, false),
 (25, 'ClasesDeRiesgosAplicables', 1016, '', '', '1.15', NULL, 26, 26, false, false),
 (26, 'IdentificarRiesgosCriticos', 1018, '', '', '1.17', NULL, 27, 27, false, false),
 (27, 'CategoriaRiesgo', 1027, '', '', '1.26', NULL, 28, 28, false, false),
 (28, 'AreaOrganizacional', 1028, '', '', '1.27', NULL, 29, 29, false, false),
 (29, 'Escenario', 1029, '', '', '1.28', NULL, 22, 30, false, false),
 (30, 'CategoriaRiesgoPRI', 1030, 'PerfilRICategoriaRiesgo.aspx', '', '1.2.7.1', 24, 31, 31, false, false),
 (31, 'DependenciaPRI', 1031, 'PerfilRIAreaOrganizacional.aspx', '', '1.2.7.2', NULL, 32, 32, false, false),
 (32, 'EscenarioPRI', 1032, 'PerfilRIEscenario.aspx', '', '1.2.7.3', NULL, 33, 33, false, false),
 (33, 'RiesgoInherenteAgente', 1033, 'ReporteRIAgenteGenerador.aspx', '', '1.2.7.4', NULL, 34, 34, false, false),
 (34, 'Segmento', 1034, 'ListarAgentesGeneradoresEstudio.aspx', '', '1.2.7.5', NULL, NULL, 35, true, false),
 (35, 'SeleccionAlternativaTratamientoAmenaza', 1035, 'SeleccionarAlternativaTratamientoEtapa2.aspx', '', '1.2.8', NULL, NULL, 4, false, false),
 (36, 'MatrizEscenariosVsAreasOrganizacionales', 1036, 'DocumentarMatrizEscenariosVsAreas.aspx', '', '1.3.1', 4, 37, 37, false, false),
 (37, 'MatrizEscenariosVsCategoriasRiesgo', 1037, 'DocumentarMatrizEscenariosVsRiesgos.aspx', '', '1.3.2', NULL, 38, 38, false, false),
 (38, 'MatrizAreasOrganizacionalesVsCategoriasRiesgo', 1038, 'DocumentarMatrizAreasVsRiesgos.aspx', '', '1.3.3', NULL, 39, 42, false, false),
 (39, 'MatricesDeRiesgo', 1039, 'LocalizarAmenazasEnMatrices.aspx', '', '1.3.4', NULL, 40, 40, false, false),
 (40, 'ObjetivosControlEscenarios', 1040, 'ListarEscenariosEstudio.aspx', '', '1.3.5', NULL, 41, 41, false, false),
 (41, 'ObjetivosControlAmenazas', 1041, 'ListarEscenariosObjetivosEstudio.aspx', '', '1.3.6', NULL, NULL, 42, false, false),
 (42, 'EscenariosDependencias', 1042, 'VerMatrizEscenariosVsAreas.aspx', '', '1.3.4.1', 39, 43, 43, false, false),
 (43, 'EscenariosRiesgos', 1043, 'VerMatrizEscenariosVsRiesgos.aspx', '', '1.3.4.2', NULL, 44, 44, false, false),
 (44, 'DependenciasRiesgos', 1044, 'VerMatrizAreasVsRiesgos.aspx', '', '1.3.4.3', NULL, NULL, 45, false, false),
 (45, 'EstablecerRelacionObjetivosControlConEscenarios', 1045, 'EstablecerRelacionObjetivosControlConEscenarios.aspx', '', '1.3.5.1', 40, NULL, 46, false, false),
 (46, 'EstablecerRelacionObjetivosControlConAmenazas', 1046, 'EstablecerRelacionObjetivosControlConAmenazas.aspx', '', '1.3.6.1', 41, NULL, 47, false, false),
 (47, 'IdentificarControlesNecesarios', 1047, 'SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx', '', '1.4.1', 5, 48, 48, false, false),
 (48, 'EvaluarProteccionOfrecida', 1048, 'EvaluarProteccionOfrecida.aspx', '', '1.4.2', NULL, 49, 49, false, false),
 (49, 'EvaluarControlesEnDependencias', 1049, 'VerDistribucionDeControlesEnAreasOrganizacionales.aspx', '', '1.4.3', NULL, 50, 50, false, false),
 (50, 'EvaluarSatisfaccionObjetivosDeControl', 1050, 'DistribucionDeControlesEnObjetivos.aspx', '', '1.4.4', NULL, 51, 51, false, false),
 (51, 'OpinionDisenador', 1051, '', '', '1.4.5', NULL, 52, 52, false, false),
 (52, 'SituacionActualProteccionOfrecida', 1052, '', '', '1.4.6', NULL, 53, 53, false, false),
 (53, 'PlanManejoDelRiesgoResidual', 1053, '', '', '1.4.7', NULL, 54, 54, false, false),
 (54, 'EvaluacionAmenazasDespuesDeControles', 1054, '', '', '1.4.8', NULL, 55, 55, false, false),
 (55, 'ReportesEtapaCuatro', 1055, '', '', '1.4.9', NULL, NULL, 72, false, false),
 (56, 'EvaluarProteccionOfrecidaPorControles', 1056, '', '', '1.4.2.1', 48, NULL, 49, false, false),
 (57, 'DefinicionDelPlan', 1057, '', '', '1.4.7.1', 53, 58, 58, false, false),
 (58, 'PlaneacionSeguimiento', 1058, '', '', '1.4.7.2', NULL, 59, 60, false, false),
 (59, 'EjecutarSeguimiento', 1059, '', '', '1.4.7.3', NULL, NULL, 54, false, false),
 (60, 'EjecutarSeg', 1060, '', '', '1.4.7.3.1', 59, NULL, 54, false, false),
 (61, 'DistribucionDeControlesPorDependencias', 1061, '', '', '1.4.3.1', 49, NULL, 50, false, false),
 (62, 'DistribucionDeControlesEnObjetivosDeControl', 1062, '', '', '1.4.4.1', 50, NULL, 51, false, false),
 (63, 'VerSituacionActual', 1063, '', '', '1.4.6.1', 52, NULL, 57, false, false),
 (64, 'IngresarAccionDeTratamiento', 1064, '', '', '1.4.7.1.1', 57, NULL, 0, false, false),
 (65, 'PlanearSeguimiento', 1065, '', '', '1.4.7.2.1', 58, 66, 0, false, false),
 (66, 'Encargados', 1066, '', '', '1.4.7.2.2', NULL, 67, 0, false, false),
 (67, 'Alertas', 1067, '', '', '1.4.7.2.3', NULL, NULL, 0, false, false),
 (68, 'AlcanceDeControles', 1068, '', '', '1.5.1', 6, 69, 69, false, false),
 (69, 'AnalisisCostoBeneficio', 1069, '', '', '1.5.2', NULL, 70, 70, false, false),
 (70, 'AnalisisCostoEfectividad', 1070, '', '', '1.5.3', NULL, 71, 71, false, false),
 (71, 'DefinirEspecificacionesDeControles', 1071, '', '', '1.5.4', NULL, NULL, 78, false, false),
 (72, 'ACPorEscenario', 1072, '', '', '1.5.1.1', 68, 73, 73, false, false),
 (73, 'ACPorArea', 1073, '', '', '1.5.1.2', NULL, 74, 74, false, false),
 (74, 'ACPorEstudio', 1074, '', '', '1.5.1.3', NULL, NULL, 69, false, false),
 (75, 'AnalisisBeneficioControles', 1075, '', '', '1.5.2.1', 69, NULL, 70, false, false),
 (76, 'AnalisisEfectividadControles', 1076, '', '', '1.5.3.1', 70, NULL, 71, false, false),
 (77, 'DefinirEspecificaciones', 1077, '', '', '1.5.4.1', 71, NULL, 78, false, false),
 (78, 'ElaborarGuiasDeAutocontrol', 1078, '', '', '1.6.1', 7, NULL, 8, false, false),
 (79, 'ConsultaMonitoreoSGR', 1079, '', '', '1.7.2', NULL, 83, 101, false, false),
 (80, 'ValorarPEyRR', 1080, '', '', '1.7.4', NULL, 84, 84, false, false),
 (81, 'Seguimiento', 1081, '', '', '1.7.6', NULL, NULL, 0, false, false),
 (82, 'AbrirMonitoreo', 1082, '', '', '1.7.1', 8, 79, 79, false, false),
 (83, 'GuiaAutoaseguramiento', 1083, '', '', '1.7.3', NULL, 80, 80, false, false),
 (84, 'PlanMejoramiento', 1084, '', '', '1.7.5', NULL, 81, 81, false, false),
 (85, 'AmenazasSinControles', 1085, 'Reportes/Etapa4/AmenazasSinControles.aspx', '', '1.7.4.1', 80, 90, 90, false, false),
 (86, 'SeleccionarOficinas', 1086, '', '', '1.7.3.1', 83, 87, 87, false, false),
 (87, 'ResponderGuiaAutoaseguramiento', 1087, '', '', '1.7.3.2', NULL, 88, 88, false, false),
 (88, 'ImprimirGuiaDiligenciada', 1088, '-/ImprimirGuiaDiligenciada.aspx', '', '1.7.3.3', NULL, 89, 89, false, false),
 (89, 'AnalisisIncumplimientos', 1089, '', '', '1.7.3.4', NULL, NULL, 85, false, false),
 (90, 'ValorarPEyRRPorDependencia', 1090, '', '', '1.7.4.2', NULL, 91, 91, false, false),
 (91, 'ValorarPEyRRPorOficinas', 1091, '', '', '1.7.4.3', NULL, 92, 92, false, false),
 (92, 'ValorarPEyRRPorEscenario', 1092, '', '', '1.7.4.4', NULL, 93, 93, false, false),
 (93, 'ValorarPEyRRPorRiesgo', 1093, '', '', '1.7.4.5', NULL, 94, 94, false, false),
 (94, 'ValorarPEyRRPErfileRiesgoPorCategorias', 1094, '', '', '1.7.4.6', NULL, 104, 104, false, false),
 (95, 'DefinirImpactoAmenaza', 1095, '', '', '1.7.5.1', 84, 97, 97, false, false),
 (96, 'PlanearSeguimiento7', 1096, '', '', '1.7.6.1', 81, 105, 105, false, false),
 (97, 'IngresarAccionCorrectiva', 1097, '', '', '1.7.5.2', NULL, NULL, 96, false, false),
 (98, 'DiseñarAccionesCorrectivas', 1098, '', '', '1.7.5.2.1', 97, NULL, 0, false, false),
 (99, 'IngresarEncargados', 1099, '', '', '1.7.6.1.1', 96, NULL, 105, false, false),
 (100, 'EjecutarSeguimientoMonitoreo', 1100, '', '', '1.7.6.2.1', 105, NULL, 0, false, false),
 (101, 'SeleccionarLasOficinas', 1101, '', '', '1.7.3.1.1', 86, NULL, 87, false, false),
 (102, 'ResponderGuiaDeAutoaseguramiento', 1102, '', '', '1.7.3.2.1', 87, NULL, 88, false, false),
 (103, 'AnalisisDeIncumplimientos', 1103, '', '', '1.7.3.4.1', 89, NULL, 85, false, false),
 (104, 'ValorarPEyRRHistoricos', 1104, '', '', '1.7.4.7', NULL, NULL, 95, false, false),
 (105, 'EjecutarSeguimiento7', 1105, '', '', '1.7.6.2', NULL, NULL, 0, false, false),
 (106, 'GenerarManualAdminriesgos', 1106, '', '', '1.8', NULL, 25, 25, false, false),
 (107, 'CompHistoricos', 1107, '', '', '1.106', NULL, 108, 108, false, false),
 (108, 'VerCompExpRiesgo', 1108, '', '', '1.107', NULL, NULL, 109, false, false),
 (109, 'IngresarOpinionDelDisenador', 1109, '', '', '1.4.5.1', 51, NULL, 52, false, false),
 (110, 'MonitoreoBcp', 1110, '', '', '2', NULL, NULL, 0, false, false),
 (111, 'MonitoreoCumplimientoBcp', 1111, 'MonitoreoCumplimientoBcp.aspx', '', '2.1', 110, NULL, 0, false, false),
 (112, 'AbrirMonitoreoBcp', 1112, '', '', '2.1.1', 111, 113, 114, false, false),
 (113, 'GuiaCumplimientoBcp', 1113, 'MenuGuiaCumplimientoRequerimientos.aspx', '', '2.1.2', NULL, 133, 133, false, false),
 (114, 'SelOficBcp', 1114, 'GenerarGuiasCumplimiento.aspx', '', '2.1.2.1', 113, 115, 115, false, false),
 (115, 'ResponderGuiaCumpl', 1115, 'ListarGuiasBcpParaResponder.aspx', '', '2.1.2.2', NULL, 116, 116, false, false),
 (116, 'ImprimirGuiaBcp', 1116, 'ImprimirGuiaBcpDiligenciada.aspx', '', '2.1.2.3', NULL, 117, 117, true, false),
 (117, 'AnalImcpBcp', 1117, 'AnalisisIncumplimientosBcp.aspx', '', '2.1.2.4', NULL, NULL, 119, false, false),
 (118, 'ValorarPEyRRBcp', 1118, 'VerPEyRRDeMonitoreoActual.aspx', '', '2.1.3.1', 133, 124, 124, false, false),
 (119, 'ValorarPeyRRTipoArea', 1119, 'VerPEyRRPorTipoArea.aspx', '', '2.1.3.1.1', 118, 120, 120, false, false),
 (120, 'ValorarPeyRrArea', 1120, 'VerPEyRRPorArea.aspx', '', '2.1.3.1.2', NULL, 121, 121, false, false),
 (121, 'ValorarPeyRrEscenario', 1121, 'VerPEyRRPorActividadClave.aspx', '', '2.1.3.1.3', NULL, 122, 122, true, false),
 (122, 'ValorPeyRrCategoria', 1122, 'VerPEyRRPorCategoria.aspx', '', '2.1.3.1.4', NULL, NULL, 125, false, false),
 (123, 'HistoricosPeBcp', 1123, 'VerHistoricoMonitoreoPERR.aspx', '', '2.1.3.3.1', 134, 135, 135, false, false),
 (124, 'VerExposicionRiesgo', 1124, 'VerExposicionARiesgo.aspx', '', '2.1.3.2', NULL, 134, 134, false, false),
 (125, 'ExpPorTipoArea', 1125, 'VerExpoRiesgoTipoArea.aspx', '', '2.1.3.2.1', 124, 126, 126, false, false),
 (126, 'ExpPorArea', 1126, 'VerExpoRiesgoArea.aspx', '', '2.1.3.2.2', NULL, 127, 127, false, false),
 (127, 'ExpPorEscenario', 1127, 'VerExpoRiesgoActividad.aspx', '', '2.1.3.2.3', NULL, NULL, 123, false, false),
 (128, 'PlanMejoramientoBcp', 1128, 'PlanMejoramientoBcp.aspx', '', '2.1.4', NULL, NULL, 0, false, false),
 (129, 'DefAccionesCorrectivas', 1129, 'ListarActividadesQueRequierenPlanMejoramiento1.aspx', '', '2.1.4.2', NULL, 130, 130, false, false),
 (130, 'PlanearSegBcp', 1130, 'ListarActividadesParaPlaneacionSeguimiento.aspx', '', '2.1.4.3', NULL, 131, 131, false, false),
 (131, 'EjecutarSegBcp', 1131, 'EjecutarSeguimientoBcp.aspx', '', '2.1.4.4', NULL, NULL, 0, false, false),
 (132, 'VerAccCorrSinImplat', 1132, 'VerAccionesMejMonitoreoAnterior.aspx', '', '2.1.4.1', 128, 129, 129, false, false),
 (133, 'ResultadosMonitoreoBcp', 1133, 'ResultadosMonitoreoBcp.aspx', '', '2.1.3', NULL, 128, 128, false, false),
 (134, 'HistoricoMonitoreoBcp', 1134, 'VerHistoricoMonitoreoBcp.aspx', '', '2.1.3.3', NULL, NULL, 132, false, false),
 (135, 'HistoricoExpoRiesgo', 1135, 'VerHistoricoMonitoreoExpoRiesgo.aspx', '', '2.1.3.3.2', NULL, NULL, 132, false, false);
INSERT INTO ME_Proceso (idProceso, nombre, idEstadoInicial) VALUES
 (1, 'MetodologiaSistemaGestionDeRiesgos', 1),
 (2, 'MonitoreoBcp', 110);

-- Move every identity sequence past the ids given above.
DO $$
DECLARE
    c record;
BEGIN
    FOR c IN SELECT table_name, column_name FROM information_schema.columns
             WHERE table_schema = current_schema() AND is_identity = 'YES'
    LOOP
        EXECUTE format('SELECT setval(pg_get_serial_sequence(%L, %L), coalesce((SELECT max(%I) FROM %I), 0) + 1, false)',
                       c.table_name, c.column_name, c.column_name, c.table_name);
    END LOOP;
END
$$;

-- Risk-method catalogues work from the site
-- The cost levels' wording (Costo.idDescripcion 34-36): ListarCostoControles joins Costo to DescripcionModificada.
INSERT INTO DescripcionModificada (idDescripcion, idEmpresa, texto) VALUES
 (34, NULL, 'Costo bajo de implantar el control'), (35, NULL, 'Costo medio de implantar el control'), (36, NULL, 'Costo alto de implantar el control');

-- Risk-method catalogues work from the site
-- The company's economic loss ranges (idTipoImpacto 1), one per impact level of its method: ListarRangosPerdida
-- edits them and copies them for every other impact type (DaoRangoPerdida.AgregaTipoImpacto).
INSERT INTO RangoPerdidaEmpresa (seleccion, idTipoImpacto, idEmpresa, descripcion, idImpacto, valorInicial, valorFinal, puntoMedio) VALUES
 (1, 1, 1, 'Pérdida insignificante', 1, 0, 10, 5), (1, 1, 1, 'Pérdida menor', 2, 10, 50, 30),
 (1, 1, 1, 'Pérdida moderada', 3, 50, 200, 125), (1, 1, 1, 'Pérdida mayor', 4, 200, 1000, 600),
 (1, 1, 1, 'Pérdida catastrófica', 5, 1000, 5000, 3000);

-- Risk studies, stages 4 to 7 and the manual, work from the site
-- Where the stage-7 activity buttons lead (pages of SistemaGestionRiesgos/, beside the dashboard).
UPDATE ME_Estado SET destino = 'MonitoreoDeRiesgos.aspx' WHERE nombre = 'MonitoreoRiesgo';
UPDATE ME_Estado SET destino = 'PlanMitigacionRiesgos.aspx' WHERE nombre = 'PlanMejoramiento';
UPDATE ME_Estado SET destino = 'PlanearMonitoreoYControlRiesgo.aspx' WHERE nombre = 'Seguimiento';
UPDATE ME_Estado SET destino = 'DefinirImpactoDebilidadesAmenaza.aspx' WHERE nombre = 'DefinirImpactoAmenaza';
UPDATE ME_Estado SET destino = 'DiseñarAccionesTratamiento.aspx' WHERE nombre = 'IngresarAccionCorrectiva';
UPDATE ME_Estado SET destino = 'PlanearSeguimientoAccionTratamiento.aspx' WHERE nombre = 'PlanearSeguimiento7';
UPDATE ME_Estado SET destino = 'GenerarManualAdmonRiesgo.aspx' WHERE nombre = 'GenerarManualAdminriesgos';
UPDATE ME_Estado SET destino = 'MenuGuiasAutoaseguramiento.aspx' WHERE nombre = 'GuiaAutoaseguramiento';
UPDATE ME_Estado SET destino = 'GuiasAutoaseguramiento.aspx' WHERE nombre = 'SeleccionarOficinas';
UPDATE ME_Estado SET destino = 'ListarGuiasParaResponder.aspx' WHERE nombre = 'ResponderGuiaAutoaseguramiento';
UPDATE ME_Estado SET destino = 'ImprimirGuiaDiligenciada.aspx' WHERE nombre = 'ImprimirGuiaDiligenciada';
UPDATE ME_Estado SET destino = 'AnalizarIncumplimientos.aspx' WHERE nombre = 'AnalisisIncumplimientos';
UPDATE ME_Estado SET destino = 'ConsultaMonitoreo.aspx' WHERE nombre = 'ConsultaMonitoreoSGR';
UPDATE ME_Estado SET destino = 'PerfilPERRMonitoreo.aspx' WHERE nombre = 'ValorarPEyRR';
UPDATE ME_Estado SET destino = 'VerAmenzazasSinControlesEtapa7.aspx' WHERE nombre = 'AmenazasSinControles';
UPDATE ME_Estado SET destino = 'ValorarSADelRiesgo.aspx' WHERE nombre IN ('ValorarPEyRRPorDependencia', 'ValorarPEyRRPorOficinas', 'ValorarPEyRRPorEscenario', 'ValorarPEyRRPorRiesgo');
UPDATE ME_Estado SET destino = 'PerfilRiesgoPorCategoriaEtapa7.aspx' WHERE nombre = 'ValorarPEyRRPErfileRiesgoPorCategorias';
UPDATE ME_Estado SET destino = 'HistoricoMonitoreo.aspx' WHERE nombre = 'ValorarPEyRRHistoricos';

-- Risk studies, stages 4 to 7 and the manual, work from the site (the stage buttons open their pages)
UPDATE ME_Estado SET destino = 'IdentificarControlesNecesarios.aspx' WHERE nombre = 'IdentificarControlesNecesarios';
UPDATE ME_Estado SET destino = 'PlanManejoRiesgoResidual.aspx' WHERE nombre = 'PlanManejoDelRiesgoResidual';
UPDATE ME_Estado SET destino = 'DiseñarAccionesTratamiento.aspx' WHERE nombre = 'DefinicionDelPlan';
UPDATE ME_Estado SET destino = 'PlanearSeguimientoAccionTratamiento.aspx' WHERE nombre = 'PlaneacionSeguimiento';
UPDATE ME_Estado SET destino = 'EtapaSeis.aspx' WHERE nombre = 'ElaborarGuiasAutocontrol';
UPDATE ME_Estado SET destino = 'DefinirEspecificacionesControlesEtapa5.aspx' WHERE nombre = 'DefinirEspecificacionesParaImplantarControles';
UPDATE ME_Estado SET destino = 'ListarControlesDelEstudio.aspx' WHERE nombre = 'DefinirEspecificacionesDeControles';
UPDATE ME_Estado SET destino = 'AlcanceControles.aspx' WHERE nombre = 'AlcanceDeControles';
UPDATE ME_Estado SET destino = 'AlcanceControlesPorEstudio.aspx' WHERE nombre = 'ACPorEstudio';
UPDATE ME_Estado SET destino = 'ListarAmenazasPorEscenario.aspx' WHERE nombre = 'EvaluarProteccionOfrecida';
UPDATE ME_Estado SET destino = 'AlcanceControlesPorEscenario.aspx' WHERE nombre = 'ACPorEscenario';
UPDATE ME_Estado SET destino = 'AlcanceControlesPorAreas.aspx' WHERE nombre = 'ACPorArea';
UPDATE ME_Estado SET destino = 'VerAmenazasAnalisisCostoBeneficio.aspx' WHERE nombre = 'AnalisisCostoBeneficio';
UPDATE ME_Estado SET destino = 'CostoEfectividadDeControles.aspx' WHERE nombre = 'AnalisisCostoEfectividad';
UPDATE ME_Estado SET destino = 'EvaluarAmenazasDespuesDeControles.aspx' WHERE nombre = 'EvaluacionAmenazasDespuesDeControles';

-- Stage 4: designer opinion, SAPE and stage 4 reports
UPDATE ME_Estado SET destino = 'OpinionDiseñador.aspx' WHERE nombre = 'OpinionDisenador';
UPDATE ME_Estado SET destino = 'VerSAPE.aspx' WHERE nombre = 'SituacionActualProteccionOfrecida';
UPDATE ME_Estado SET destino = 'CRG3.aspx' WHERE nombre = 'ReportesEtapaCuatro';

-- Follow-up execution page
UPDATE ME_Estado SET destino = 'EjecutarSeguimiento.aspx' WHERE nombre IN ('EjecutarSeguimiento', 'EjecutarSeguimiento7', 'EjecutarSeguimientoMonitoreo');
