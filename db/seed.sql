-- Rows the program assumes exist (no business data). Loaded by db/start.sh after schema.sql.
-- Sign in: server 127.0.0.1, branch 1 (PEDIDO NACIONAL), user admin, password admin.
USE lannenexadministrativo;

-- Branches. 1 is the server (FormLogin lists the venta=0 branches when the typed IP equals its ip);
-- the others are the ids the code names: 16/17 plant and warehouse that fill orders, 19 conversion
-- and production, 20/21/25/34/36/39 internal-sales areas, 26 left out of reports, 30 call centre,
-- 2 and 5 stores. Every ip is 127.0.0.1 so the branch database lannenex is reached locally.
INSERT INTO sucursal (id_sucursal, nombre, clave, ip, servidor, venta, administrativo, invperpetuo, usaescaner, status, orden) VALUES
 (1,'PEDIDO NACIONAL','SUC01','127.0.0.1',1,0,1,0,0,1,1),
 (2,'SUCURSAL 2','SUC02','127.0.0.1',0,1,0,1,0,1,2),
 (5,'SUCURSAL 5','SUCMO','127.0.0.1',0,1,0,1,0,1,5),
 (16,'PLANTA','SUC16','127.0.0.1',0,0,0,0,0,1,16),
 (17,'ALMACEN','SUC17','127.0.0.1',0,0,0,0,0,1,17),
 (19,'PRODUCCION','SUC19','127.0.0.1',0,0,0,0,0,1,19),
 (20,'AREA 20','SUC20','127.0.0.1',0,0,0,0,0,1,20),
 (21,'AREA 21','SUC21','127.0.0.1',0,0,0,0,0,1,21),
 (25,'AREA 25','SUC25','127.0.0.1',0,0,0,0,0,1,25),
 (26,'SUCURSAL 26','SUC26','127.0.0.1',0,1,0,1,0,1,26),
 (30,'CALL CENTER','SUC30','127.0.0.1',0,1,0,1,0,1,30),
 (34,'AREA 34','SUC34','127.0.0.1',0,0,0,0,0,1,34),
 (36,'AREA 36','SUC36','127.0.0.1',0,0,0,0,0,1,36),
 (39,'AREA 39','SUC39','127.0.0.1',0,0,0,0,0,1,39);
-- Zones 1 and 2 (the operating summary reports zones "1,2"); the stores are in zone 1 (the measurements
-- settings list the branches that have a zone).
INSERT INTO zona (id_zona, descripcion, status) VALUES (1,'ZONA 1',1), (2,'ZONA 2',1);
UPDATE sucursal SET id_zona = 1 WHERE venta = 1;

-- User admin / admin (md5), home branch 1, profile 5 (full rights), may sign in at every branch.
INSERT INTO tipousuario (id_tipousuario, tipo, administrativo, repartidor, supervisor, status) VALUES
 (1,'ADMINISTRATIVO',1,0,0,1), (2,'CALLCENTER',0,0,0,1), (3,'REPARTIDOR',0,1,0,1), (4,'SUPERVISOR',0,0,1,1);
INSERT INTO perfil (id_perfil, perfil, detalles, id_tipousuario, status) VALUES (5,'ADMINISTRADOR','TODAS LAS VENTANAS',1,1);
INSERT INTO usuario (id_usuario, id_sucursal, usuario, password, nombre, apellido, id_perfil, id_tipousuario, status) VALUES
 (5,1,'admin',MD5('admin'),'ADMINISTRADOR','',5,1,1);
INSERT INTO usuariosucursal (id_usuario, id_usuariosucursalalta, id_sucursal, id_sucursalalta, status)
 SELECT 5, 1, id_sucursal, 1, 1 FROM sucursal;

-- Permissions (ClassPerfiles): one administrative catalogue, one ventana per menu item
-- (formname = item name without the leading t), per window that calls PermisosVentana or that a
-- window opens after a tienePermisoForm check (FormAbonoFaltantes from FormCorteDiario),
-- and a window-level perfildetalle row with status 1 for profile 5 on each.
INSERT INTO catalogos (id_catalogos, nombre, administrativo, status) VALUES (1,'ADMINISTRATIVO',1,1);
INSERT INTO ventana (id_ventana, id_catalogo, nombre, formname, principal, status) VALUES
 (1,1,'DemoMasterDetail','DemoMasterDetail',0,1),
 (2,1,'Etiquetado','Etiquetado',0,1),
 (3,1,'Form1','Form1',0,1),
 (4,1,'FormAbonosProveedor','FormAbonosProveedor',0,1),
 (5,1,'FormActualizarCompuestos','FormActualizarCompuestos',0,1),
 (6,1,'FormAdministracionSync','FormAdministracionSync',0,1),
 (7,1,'FormAjusteInventarioArticulos','FormAjusteInventarioArticulos',0,1),
 (8,1,'FormAjustesInventarioSucursal','FormAjustesInventarioSucursal',0,1),
 (9,1,'FormAltaAreas','FormAltaAreas',0,1),
 (10,1,'FormAltaArticulos','FormAltaArticulos',0,1),
 (11,1,'FormAltaArticulosConversion','FormAltaArticulosConversion',0,1),
 (12,1,'FormAltaCP','FormAltaCP',0,1),
 (13,1,'FormAltaCategorias','FormAltaCategorias',0,1),
 (14,1,'FormAltaCiudad','FormAltaCiudad',0,1),
 (15,1,'FormAltaClientesAdministrativo','FormAltaClientesAdministrativo',0,1),
 (16,1,'FormAltaCodeBar','FormAltaCodeBar',0,1),
 (17,1,'FormAltaColonias','FormAltaColonias',0,1),
 (18,1,'FormAltaColores','FormAltaColores',0,1),
 (19,1,'FormAltaCompuestos','FormAltaCompuestos',0,1),
 (20,1,'FormAltaEmpresa','FormAltaEmpresa',0,1),
 (21,1,'FormAltaFamilia','FormAltaFamilia',0,1),
 (22,1,'FormAltaGastoRecordatorio','FormAltaGastoRecordatorio',0,1),
 (23,1,'FormAltaGastos','FormAltaGastos',0,1),
 (24,1,'FormAltaInventario','FormAltaInventario',0,1),
 (25,1,'FormAltaInventarioTransferencia','FormAltaInventarioTransferencia',0,1),
 (26,1,'FormAltaLineas','FormAltaLineas',0,1),
 (27,1,'FormAltaMensajeTicket','FormAltaMensajeTicket',0,1),
 (28,1,'FormAltaPerfiles','FormAltaPerfiles',0,1),
 (29,1,'FormAltaProveedores','FormAltaProveedores',0,1),
 (30,1,'FormAltaQuejas','FormAltaQuejas',0,1),
 (31,1,'FormAltaSucursalFactura','FormAltaSucursalFactura',0,1),
 (32,1,'FormAltaSucursales','FormAltaSucursales',0,1),
 (33,1,'FormAltaTarjetaCortesia','FormAltaTarjetaCortesia',0,1),
 (34,1,'FormAltaTipoCompra','FormAltaTipoCompra',0,1),
 (35,1,'FormAltaTipoInventario','FormAltaTipoInventario',0,1),
 (36,1,'FormAltaTipoMovimientoInventario','FormAltaTipoMovimientoInventario',0,1),
 (37,1,'FormAltaTipoPagoCompra','FormAltaTipoPagoCompra',0,1),
 (38,1,'FormAltaTipoPagoVenta','FormAltaTipoPagoVenta',0,1),
 (39,1,'FormAltaTipoPlazoCompra','FormAltaTipoPlazoCompra',0,1),
 (40,1,'FormAltaTipoVenta','FormAltaTipoVenta',0,1),
 (41,1,'FormAltaUnidades','FormAltaUnidades',0,1),
 (42,1,'FormAltaUsuarios','FormAltaUsuarios',0,1),
 (43,1,'FormAnalisisDetalleVentaNuevo','FormAnalisisDetalleVentaNuevo',0,1),
 (44,1,'FormAnalisisDetalleVentaTarjeta','FormAnalisisDetalleVentaTarjeta',0,1),
 (45,1,'FormApartadoRollos','FormApartadoRollos',0,1),
 (46,1,'FormArticuloInventarioSucursal','FormArticuloInventarioSucursal',0,1),
 (47,1,'FormArticuloRangoProduccion','FormArticuloRangoProduccion',0,1),
 (48,1,'FormArticuloporSucursal','FormArticuloporSucursal',0,1),
 (49,1,'FormArticulosExluidos','FormArticulosExluidos',0,1),
 (50,1,'FormArticulosPedidoAutomatico','FormArticulosPedidoAutomatico',0,1),
 (51,1,'FormAsignarFactura','FormAsignarFactura',0,1),
 (52,1,'FormAsignarFacturaCompraProveedor','FormAsignarFacturaCompraProveedor',0,1),
 (53,1,'FormAumentoPedidos','FormAumentoPedidos',0,1),
 (54,1,'FormBajaArticulosxMovimientos','FormBajaArticulosxMovimientos',0,1),
 (55,1,'FormBajaUsuarios','FormBajaUsuarios',0,1),
 (56,1,'FormBancos','FormBancos',0,1),
 (57,1,'FormBusquedaVentaCallCenter','FormBusquedaVentaCallCenter',0,1),
 (58,1,'FormCalendarioProyeccion','FormCalendarioProyeccion',0,1),
 (59,1,'FormCallCenterConfiguracion','FormCallCenterConfiguracion',0,1),
 (60,1,'FormCambiarArticulos','FormCambiarArticulos',0,1),
 (61,1,'FormCancelacionCorteCuenta','FormCancelacionCorteCuenta',0,1),
 (62,1,'FormCancelacionGastosMovtos','FormCancelacionGastosMovtos',0,1),
 (63,1,'FormCancelacionMovimientoCuenta','FormCancelacionMovimientoCuenta',0,1),
 (64,1,'FormCancelarConversion','FormCancelarConversion',0,1),
 (65,1,'FormCapturaMermaLote','FormCapturaMermaLote',0,1),
 (66,1,'FormCatalogoVentanaDetalles','FormCatalogoVentanaDetalles',0,1),
 (67,1,'FormClaveTemporal','FormClaveTemporal',0,1),
 (68,1,'FormClientesEncuestas','FormClientesEncuestas',0,1),
 (69,1,'FormCobroFaltantes','FormCobroFaltantes',0,1),
 (70,1,'FormCodigosMaster','FormCodigosMaster',0,1),
 (71,1,'FormCodigosVenta','FormCodigosVenta',0,1),
 (72,1,'FormColoniasActualizacion','FormColoniasActualizacion',0,1),
 (73,1,'FormColoniasporSucursal','FormColoniasporSucursal',0,1),
 (74,1,'FormCompraGastos','FormCompraGastos',0,1),
 (75,1,'FormCompraGastosProveedor','FormCompraGastosProveedor',0,1),
 (76,1,'FormCompraManual','FormCompraManual',0,1),
 (77,1,'FormCompraPrecioProveedor','FormCompraPrecioProveedor',0,1),
 (78,1,'FormCompraProveedores','FormCompraProveedores',0,1),
 (79,1,'FormConcentradoExtras','FormConcentradoExtras',0,1),
 (80,1,'FormConcentradoPaquetes','FormConcentradoPaquetes',0,1),
 (81,1,'FormConcentradoPedido','FormConcentradoPedido',0,1),
 (82,1,'FormConcentradoPedidoAreas','FormConcentradoPedidoAreas',0,1),
 (83,1,'FormConcentradoVentasInternas','FormConcentradoVentasInternas',0,1),
 (84,1,'FormConfirmarCompra','FormConfirmarCompra',0,1),
 (85,1,'FormConsultaAjustes','FormConsultaAjustes',0,1),
 (86,1,'FormConsultaPedidoSucursal','FormConsultaPedidoSucursal',0,1),
 (87,1,'FormConsultaRuta','FormConsultaRuta',0,1),
 (88,1,'FormConsumoArea','FormConsumoArea',0,1),
 (89,1,'FormContraRecibos','FormContraRecibos',0,1),
 (90,1,'FormConversion','FormConversion',0,1),
 (91,1,'FormConversionArticulo','FormConversionArticulo',0,1),
 (92,1,'FormConversionCompuestos','FormConversionCompuestos',0,1),
 (93,1,'FormCorteDiario','FormCorteDiario',0,1),
 (94,1,'FormCorteFacturaCompras','FormCorteFacturaCompras',0,1),
 (95,1,'FormCorteSucursalDetalles','FormCorteSucursalDetalles',0,1),
 (96,1,'FormCortesdeSucursales','FormCortesdeSucursales',0,1),
 (97,1,'FormCortesias','FormCortesias',0,1),
 (98,1,'FormCuentasCatalogo','FormCuentasCatalogo',0,1),
 (99,1,'FormCuentasporPagar','FormCuentasporPagar',0,1),
 (100,1,'FormCuentasporPagarSucursal','FormCuentasporPagarSucursal',0,1),
 (101,1,'FormDatosVentasPendientes','FormDatosVentasPendientes',0,1),
 (102,1,'FormDepositoCuentas','FormDepositoCuentas',0,1),
 (103,1,'FormDepositoPrincipal','FormDepositoPrincipal',0,1),
 (104,1,'FormDescripcionTicket','FormDescripcionTicket',0,1),
 (105,1,'FormDeterminacionCosto','FormDeterminacionCosto',0,1),
 (106,1,'FormDeterminacionCostoporSucursal','FormDeterminacionCostoporSucursal',0,1),
 (107,1,'FormDiferenciasInventario','FormDiferenciasInventario',0,1),
 (108,1,'FormDirectorioSucursales','FormDirectorioSucursales',0,1),
 (109,1,'FormElegirArea','FormElegirArea',0,1),
 (110,1,'FormEntradaCuenta','FormEntradaCuenta',0,1),
 (111,1,'FormEntrasSalidasDeInventario','FormEntrasSalidasDeInventario',0,1),
 (112,1,'FormEtiquetas','FormEtiquetas',0,1),
 (113,1,'FormExistenciaArticulos','FormExistenciaArticulos',0,1),
 (114,1,'FormFacturarCompras','FormFacturarCompras',0,1),
 (115,1,'FormFacturarGastos','FormFacturarGastos',0,1),
 (116,1,'FormFaltanteInventario','FormFaltanteInventario',0,1),
 (117,1,'FormFaltantes','FormFaltantes',0,1),
 (118,1,'FormFaltantesPendientesCobrar','FormFaltantesPendientesCobrar',0,1),
 (119,1,'FormFiltroArticulos','FormFiltroArticulos',0,1),
 (120,1,'FormGastosCorteDiario','FormGastosCorteDiario',0,1),
 (121,1,'FormHistoricoPedidos','FormHistoricoPedidos',0,1),
 (122,1,'FormInventario','FormInventario',0,1),
 (123,1,'FormInventarioFisico','FormInventarioFisico',0,1),
 (124,1,'FormInventarioFisicoDiario','FormInventarioFisicoDiario',0,1),
 (125,1,'FormInventarioFisicoPlanta','FormInventarioFisicoPlanta',0,1),
 (126,1,'FormInventarioFisicoPlantaArea','FormInventarioFisicoPlantaArea',0,1),
 (127,1,'FormInventarioSucursalCompensa','FormInventarioSucursalCompensa',0,1),
 (128,1,'FormLotesPasados','FormLotesPasados',0,1),
 (129,1,'FormMermaACocina','FormMermaACocina',0,1),
 (130,1,'FormMiUsuario','FormMiUsuario',0,1),
 (131,1,'FormMinimosInventario','FormMinimosInventario',0,1),
 (132,1,'FormMisComprasProveedor','FormMisComprasProveedor',0,1),
 (133,1,'FormModificarCostoArticulo','FormModificarCostoArticulo',0,1),
 (134,1,'FormMovimientoInventarioEntrada','FormMovimientoInventarioEntrada',0,1),
 (135,1,'FormMovimientoInventarioSalida','FormMovimientoInventarioSalida',0,1),
 (136,1,'FormMovimientosArticulo','FormMovimientosArticulo',0,1),
 (137,1,'FormMovimientosInventarioFecha','FormMovimientosInventarioFecha',0,1),
 (138,1,'FormNotaCredito','FormNotaCredito',0,1),
 (139,1,'FormOrdenServicio','FormOrdenServicio',0,1),
 (140,1,'FormPedidos','FormPedidos',0,1),
 (141,1,'FormPedidosAreas','FormPedidosAreas',0,1),
 (142,1,'FormPedidosDeSucursal','FormPedidosDeSucursal',0,1),
 (143,1,'FormPedidosEspeciales','FormPedidosEspeciales',0,1),
 (144,1,'FormPedidosEspecialesSucursal','FormPedidosEspecialesSucursal',0,1),
 (145,1,'FormPlataformaDescuentoInventario','FormPlataformaDescuentoInventario',0,1),
 (146,1,'FormProduccion','FormProduccion',0,1),
 (147,1,'FormProduccionCocina','FormProduccionCocina',0,1),
 (148,1,'FormProgramacionEvento','FormProgramacionEvento',0,1),
 (149,1,'FormPromociones','FormPromociones',0,1),
 (150,1,'FormPronosticoVentas','FormPronosticoVentas',0,1),
 (151,1,'FormProveedorArticulo','FormProveedorArticulo',0,1),
 (152,1,'FormProyeccionArticulos','FormProyeccionArticulos',0,1),
 (153,1,'FormQuienEntregoPedidosEspeciales','FormQuienEntregoPedidosEspeciales',0,1),
 (154,1,'FormRangoArticulo','FormRangoArticulo',0,1),
 (155,1,'FormRegresoRuta','FormRegresoRuta',0,1),
 (156,1,'FormReimpresionCodigos','FormReimpresionCodigos',0,1),
 (157,1,'FormReimpresionDeTickets','FormReimpresionDeTickets',0,1),
 (158,1,'FormRepartidoresSucursalAdmin','FormRepartidoresSucursalAdmin',0,1),
 (159,1,'FormReportVentasTelefono','FormReportVentasTelefono',0,1),
 (160,1,'FormReporteAnticiposRollos','FormReporteAnticiposRollos',0,1),
 (161,1,'FormReporteAnual','FormReporteAnual',0,1),
 (162,1,'FormReporteCancelacionVentas','FormReporteCancelacionVentas',0,1),
 (163,1,'FormReporteComparativoComprasVentas','FormReporteComparativoComprasVentas',0,1),
 (164,1,'FormReporteCompensaciones','FormReporteCompensaciones',0,1),
 (165,1,'FormReporteCompraDia','FormReporteCompraDia',0,1),
 (166,1,'FormReporteCompras','FormReporteCompras',0,1),
 (167,1,'FormReporteComprasArticulos','FormReporteComprasArticulos',0,1),
 (168,1,'FormReporteComprasPorAreas','FormReporteComprasPorAreas',0,1),
 (169,1,'FormReporteContrareciboFactura','FormReporteContrareciboFactura',0,1),
 (170,1,'FormReporteCorteCuenta','FormReporteCorteCuenta',0,1),
 (171,1,'FormReporteCortesias','FormReporteCortesias',0,1),
 (172,1,'FormReporteCuentasPagadas','FormReporteCuentasPagadas',0,1),
 (173,1,'FormReporteCxP','FormReporteCxP',0,1),
 (174,1,'FormReporteCxPSucursal','FormReporteCxPSucursal',0,1),
 (175,1,'FormReporteDepositos','FormReporteDepositos',0,1),
 (176,1,'FormReporteFaltanteGrafico','FormReporteFaltanteGrafico',0,1),
 (177,1,'FormReporteFaltantes','FormReporteFaltantes',0,1),
 (178,1,'FormReporteFaltantesInventario','FormReporteFaltantesInventario',0,1),
 (179,1,'FormReporteGastoDiario','FormReporteGastoDiario',0,1),
 (180,1,'FormReporteGastos','FormReporteGastos',0,1),
 (181,1,'FormReporteGastosAcreedores','FormReporteGastosAcreedores',0,1),
 (182,1,'FormReporteGastosCorteDiario','FormReporteGastosCorteDiario',0,1),
 (183,1,'FormReporteGraficoVentasCallCenter','FormReporteGraficoVentasCallCenter',0,1),
 (184,1,'FormReporteIncidenciasSucursal','FormReporteIncidenciasSucursal',0,1),
 (185,1,'FormReporteInventarioSucursales','FormReporteInventarioSucursales',0,1),
 (186,1,'FormReporteMermaArea','FormReporteMermaArea',0,1),
 (187,1,'FormReporteMermaSucursal','FormReporteMermaSucursal',0,1),
 (188,1,'FormReporteMovimientodeCuentas','FormReporteMovimientodeCuentas',0,1),
 (189,1,'FormReporteOrdenesServicio','FormReporteOrdenesServicio',0,1),
 (190,1,'FormReportePedidosEspeciales','FormReportePedidosEspeciales',0,1),
 (191,1,'FormReportePedidosEspecialesAnticipos2','FormReportePedidosEspecialesAnticipos2',0,1),
 (192,1,'FormReporteProduccionSucursales','FormReporteProduccionSucursales',0,1),
 (193,1,'FormReporteProveedores','FormReporteProveedores',0,1),
 (194,1,'FormReporteQuejas','FormReporteQuejas',0,1),
 (195,1,'FormReporteRepartidores','FormReporteRepartidores',0,1),
 (196,1,'FormReporteReparto','FormReporteReparto',0,1),
 (197,1,'FormReporteRetirosdeValores','FormReporteRetirosdeValores',0,1),
 (198,1,'FormReporteSatisfacionTiempos','FormReporteSatisfacionTiempos',0,1),
 (199,1,'FormReporteSucesos','FormReporteSucesos',0,1),
 (200,1,'FormReporteTarjetaPuntos','FormReporteTarjetaPuntos',0,1),
 (201,1,'FormReporteTicketPromedioComparativo','FormReporteTicketPromedioComparativo',0,1),
 (202,1,'FormReporteTiempoReparto','FormReporteTiempoReparto',0,1),
 (203,1,'FormReporteTiempos','FormReporteTiempos',0,1),
 (204,1,'FormReporteTiemposCallcenter','FormReporteTiemposCallcenter',0,1),
 (205,1,'FormReporteTiemposMostrador','FormReporteTiemposMostrador',0,1),
 (206,1,'FormReporteTraspasos','FormReporteTraspasos',0,1),
 (207,1,'FormReporteVentaPromocion','FormReporteVentaPromocion',0,1),
 (208,1,'FormReporteVentaTicket','FormReporteVentaTicket',0,1),
 (209,1,'FormReporteVentasAC','FormReporteVentasAC',0,1),
 (210,1,'FormReporteVentasCallCenter','FormReporteVentasCallCenter',0,1),
 (211,1,'FormReporteVentasComparativas','FormReporteVentasComparativas',0,1),
 (212,1,'FormReporteVentasDeSucursalPorPiezas','FormReporteVentasDeSucursalPorPiezas',0,1),
 (213,1,'FormReporteVentasExternas','FormReporteVentasExternas',0,1),
 (214,1,'FormRevisionCompras','FormRevisionCompras',0,1),
 (215,1,'FormRevisionComprasCXP','FormRevisionComprasCXP',0,1),
 (216,1,'FormRuta','FormRuta',0,1),
 (217,1,'FormSaldosCuentas','FormSaldosCuentas',0,1),
 (218,1,'FormSaldosIniciales','FormSaldosIniciales',0,1),
 (219,1,'FormSalidaCuenta','FormSalidaCuenta',0,1),
 (220,1,'FormSalidaTesoreria','FormSalidaTesoreria',0,1),
 (221,1,'FormSobrantes','FormSobrantes',0,1),
 (222,1,'FormStockSucursal','FormStockSucursal',0,1),
 (223,1,'FormSupervisionCallCenter','FormSupervisionCallCenter',0,1),
 (224,1,'FormSurtidoPedidoAutomatico','FormSurtidoPedidoAutomatico',0,1),
 (225,1,'FormTendenciaArticulo','FormTendenciaArticulo',0,1),
 (226,1,'FormTesoreriaCaja','FormTesoreriaCaja',0,1),
 (227,1,'FormTesoreriaCorteCaja','FormTesoreriaCorteCaja',0,1),
 (228,1,'FormTesoreriaMovimientosCaja','FormTesoreriaMovimientosCaja',0,1),
 (229,1,'FormTiemposProduccion','FormTiemposProduccion',0,1),
 (230,1,'FormTransferenciaInterna','FormTransferenciaInterna',0,1),
 (231,1,'FormVentaAtencionClientes','FormVentaAtencionClientes',0,1),
 (232,1,'FormVentasDiarias','FormVentasDiarias',0,1),
 (233,1,'FormVentasExternas','FormVentasExternas',0,1),
 (234,1,'FormVentasInternas','FormVentasInternas',0,1),
 (235,1,'FormVentasVsRetiros','FormVentasVsRetiros',0,1),
 (236,1,'Form_CatalogoMotivos','Form_CatalogoMotivos',0,1),
 (237,1,'Form_CatalogoSucesos','Form_CatalogoSucesos',0,1),
 (238,1,'Form_CriteriosAceptacion','Form_CriteriosAceptacion',0,1),
 (239,1,'FrmRelacionVentaSucursal','FrmRelacionVentaSucursal',0,1),
 (240,1,'InventarioTranspaso','InventarioTranspaso',0,1),
 (241,1,'ResultadosEncuestas','ResultadosEncuestas',0,1),
 (242,1,'TestService','TestService',0,1),
 (243,1,'frmArticulosInventarioSucursal','frmArticulosInventarioSucursal',0,1),
 (244,1,'frmControlInventarioAreas','frmControlInventarioAreas',0,1),
 (245,1,'frmFactorProductividad','frmFactorProductividad',0,1),
 (246,1,'FormAltaClienteFactura','FormAltaClienteFactura',0,1),
 (247,1,'FormAviso','FormAviso',0,1),
 (248,1,'FormComprasInterna','FormComprasInterna',0,1),
 (249,1,'FormPrincipal','FormPrincipal',0,1),
 (250,1,'FormVentasProcesos','FormVentasProcesos',0,1),
 (251,1,'FormAbonoFaltantes','FormAbonoFaltantes',0,1);
INSERT INTO perfildetalle (id_perfil, id_ventana, id_ventanadetalle, status) SELECT 5, id_ventana, NULL, 1 FROM ventana;

-- Settings read by fixed id or by name.
INSERT INTO configuracionesauditoria (id_configuracionesauditoria, configuracion, valor, descripcion) VALUES
 (15,'CORREOS ORDEN SERVICIO','admin@localhost','copias de las ordenes de servicio'),
 (16,'RECORDATORIO EVENTOS','0,1/2','dias antes/horas antes del recordatorio de eventos'),
 (17,'PERFILES RECORDATORIO EVENTOS','5,7,17','perfiles que reciben el recordatorio de eventos'),
 (18,'CONFIG PROGRAMACION EVENTO','admin@localhost','copias de la programacion de eventos'),
 (22,'CORREOS','admin@localhost','destinatarios de los correos de inventario'),
 (25,'FECHAS CORTESIA','2000-01-01/2000-01-01','inicio/fin de la promocion de cortesia');
INSERT INTO configuracionesauditoria (configuracion, valor) VALUES
 ('IP o HOST CORREO ELECTRONICO','127.0.0.1'),
 ('LECTOR_HUELLA','0'), ('LECTOR_HUELLA_PLANTA','0'), ('PARAR_OPERACION_PLANTA','0'),
 ('HORARIOS VENTA','09:00:00,10:00:00,11:00:00,12:00:00,13:00:00,14:00:00,15:00:00,16:00:00,17:00:00,18:00:00,19:00:00,20:00:00'),
 ('HORARIO VENTA 24H','09:00:00,10:00:00,11:00:00,12:00:00,13:00:00,14:00:00,15:00:00,16:00:00,17:00:00,18:00:00,19:00:00,20:00:00'),
 ('HORARIO PARA VENTAS MANANA Y TARDE','14:00:00'),
 ('AGREGARTEMPORALVENTA','19'), ('DIVIDIR PRODUCTOS CONGELADOS','0'),
 ('REP_TIEMPOS_HORAVENTA','09:00:00-21:00:00'), ('DIAS PRONOSTICO','7'),
 ('ALARMA PEDIDOS ESPECIALES ROLLO','0'), ('HORA_CORREO_TCC','23:00'), ('HORA PEDIDO','23:59:59'),
 ('ARTICULOS EXCLUIDOS',''), ('ARTICULO DE CORTESIA','0'), ('ARTICULOS APLICA',''),
 ('RANGO DE FECHA CORTESIA','2000-01-01/2000-01-01'), ('PERFILES PARA DAR SALIDA A RUTA','5'),
 ('CORREO INCIDENCIAS','admin@localhost'), ('PEDIDO_ESPECIAL_ANTICIPO_MINIMO','0'),
 ('RESULTADO_ENCUESTAS',''), ('SUCURSALES IZUZU',''),
 ('IMPRIMIR COPIA TICKET NO CONGELADOS EN VENTA INTERNA','0'), ('IMPRIMIR COPIA TICKET CONGELADOS EN VENTA INTERNA','0'),
 ('ARTICULOS COMPENSACION CRUZADA','217,309'), ('MOSTRAR CANTIDAD ROLLOS DISPONIBLES ADMIN','0'),
 ('ENCARGADOS OPERATIVOS','5'), ('COSTO HOLGURA EN COMPRAS','0'), ('AREAS EVALUAR INV COMISARIATO',''),
 ('ACTIVAR AUTORIZACION DE VARIACION DE COSTO','0');
-- Per area, as FormAltaSucursales writes them for a new non-sale branch.
INSERT INTO configuracionesauditoria (configuracion, valor)
 SELECT CONCAT('CONTADOR INTENTOS INVENTARIO FISICO ', nombre), CONCAT(CURDATE(), ',0', ',3') FROM sucursal WHERE venta = 0
 UNION ALL SELECT CONCAT('CONTADOR INTENTOS INVENTARIO PERIODO ', nombre), CONCAT(CURDATE(), ',0', ',3') FROM sucursal WHERE venta = 0
 UNION ALL SELECT CONCAT('HORARIO CAPTURA INVENTARIO FISICO ', nombre), '14:30' FROM sucursal WHERE venta = 0;
INSERT INTO variablessistema (configuracion, valor) VALUES
 ('DIAS AVISO CAMBIO DE ACEITE','7,3,1'), ('ENVIO CORREO PEDIDO ACEITE','0'), ('CORREO AVISO ACEITE','admin@localhost');
INSERT INTO variablessistemaglobales (configuracion, valor, status) VALUES ('ROLLOS PARA VENTA','0',1);
-- The week's cut day (0: the weeks start on Saturday), read by purchases and internal purchases; a new purchase takes
-- status 3, under which Revision Compras lists it; no reception hour set (the code then takes its own default).
INSERT INTO configuraciones (id_configuraciones, diacorte, estatuscompra) VALUES (1, '0', 3);
-- Far expiry: no key renewal is asked for at start.
INSERT INTO service_api (id_key, key_string, fechaalta, fechacaduca) VALUES (1,'',NOW(),'2099-12-31 00:00:00');

-- Catalogue rows whose ids or flags the code tests.
INSERT INTO tipomovimientoinventario (id_tipomovimientoinventario, tipo, tipooperacion, traspaso, inventarioinicial, merma,
  conversion, produccion, ajuste, venta, compra, comprainterna, ventainterna, consumoarea, status) VALUES
 (1,'TRASPASO SALIDA',2,1,0,0,0,0,0,0,0,0,0,0,1),
 (2,'TRASPASO ENTRADA',1,1,0,0,0,0,0,0,0,0,0,0,1),
 (8,'INVENTARIO INICIAL',1,0,1,0,0,0,0,0,0,0,0,0,1),
 (10,'MERMA',2,0,0,1,0,0,0,0,0,0,0,0,1),
 (11,'CONVERSION',0,0,0,0,1,0,0,0,0,0,0,0,1),
 (12,'PRODUCCION',0,0,0,0,0,1,0,0,0,0,0,0,1),
 (14,'AJUSTE SUMA',1,0,0,0,0,0,1,0,0,0,0,0,1),
 (15,'VENTA',2,0,0,0,0,0,0,1,0,0,0,0,1),
 (16,'COMPRA',1,0,0,0,0,0,0,0,1,0,0,0,1),
 (17,'AJUSTE RESTA',2,0,0,0,0,0,1,0,0,0,0,0,1),
 (18,'COMPRA INTERNA',1,0,0,0,0,0,0,0,0,1,0,0,1),
 (19,'VENTA INTERNA',2,0,0,0,0,0,0,0,0,0,1,0,1),
 (20,'INVENTARIO FISICO',3,0,0,0,0,0,0,0,0,0,0,0,2),
 (21,'CONSUMO AREA',2,0,0,0,0,0,0,0,0,0,0,1,1);
INSERT INTO tipoventa (id_tipoventa, tipo, mostrador, domicilio, consumo, cortesia, status) VALUES
 (1,'MOSTRADOR',1,0,0,0,1), (2,'DOMICILIO',0,1,0,0,1), (3,'CONSUMO',0,0,1,0,1), (6,'CORTESIA',0,0,0,1,1), (7,'VENTA EXTERNA',0,0,0,0,1);
INSERT INTO tipopagoventa (id_tipopagoventa, tipo, efectivo, credito, status) VALUES
 (1,'EFECTIVO',1,0,1), (2,'TARJETA',0,0,1), (3,'CREDITO',0,1,1);
INSERT INTO tipomovimientocaja (id_tipomovimientocaja, descripcion, status) VALUES (1,'RETIRO',1), (5,'GASTO DE SUCURSAL',1);
-- Treasury movement types: balances and reports take 1 as money out and 2, 3 as money in; payments look up clave 'SAL'.
INSERT INTO tesoreriatipomovimiento (id_tesoreriatipomovimiento, clave, tipo, status) VALUES
 (1,'SAL','SALIDA DINERO',1), (2,'ENT','ENTRADA DINERO',1), (3,'INI','INICIAL',1);
-- The cash-box (cut) account, principal = 2, that the treasury cash box, shortages and surpluses post to, with its
-- open balance (FormCuentasCatalogo gives each account one).
INSERT INTO tesoreriacuenta (id_tesoreriacuenta, cuenta, descripcion, principal, status) VALUES (1,'CAJA','CAJA',2,1);
INSERT INTO tesoreriasaldo (id_sucursal, id_tesoreriacuenta, importe, corte, status) VALUES (1,1,0,0,1);
INSERT INTO tipomedio (id_tipomedio, medio, status) VALUES (1,'TELEFONO',1), (2,'WHATSAPP',1), (3,'APLICACION',1), (5,'PLATAFORMA',1);
-- The call centre's own ordering platform, which its sale window selects (2) for every new order.
INSERT INTO plataforma (id_plataforma, nombre, status) VALUES (2,'CALL CENTER',1);
INSERT INTO tipoetiqueta (id_tipoetiqueta, tipo) VALUES (1,'INDIVIDUAL'), (2,'CAJA');
INSERT INTO tipopagocompra (id_tipopagocompra, tipo, contado, status) VALUES (1,'CONTADO',1,1), (2,'CREDITO',0,1);
-- VAT rates and discount types of the purchase windows (their combos show iva and simbolo; dinero 1 is an amount, 0 a percentage).
INSERT INTO iva (id_iva, iva, status) VALUES (1,16,1), (2,0,1);
INSERT INTO tipodescuento (id_tipodescuento, simbolo, dinero, status) VALUES (1,'$',1,1), (2,'%',0,1);
INSERT INTO gastotipo (id_gastotipo, gastotipo, status) VALUES (1,'FIJO',1), (2,'VARIABLE',1);
INSERT INTO tiposalida (id_tiposalida, tipo) VALUES (1,'PEPS');
INSERT INTO tipoarticulo (id_tipoarticulo, tipo, costo, gasto, status) VALUES (1,'PRODUCTO',1,0,1);
INSERT INTO criterios_aceptacion (id_criterioaceptacion, id_sucursal, color, detalles, tipo_informe, status) VALUES
 (1,1,'VERDE','se informa en el resumen diario','DIARIO',1), (2,1,'AMARILLO','se informa en el resumen semanal','SEMANAL',1),
 (3,1,'ROJO','se informa en el momento','INMEDIATO',1);
-- Event types: 2 (sale cancelled at a branch), 20 (expense cancelled), and one per window that asks
-- for a reason (FormMotivoSucesos lists tipo_suceso where clave = the window name), with one reason each.
INSERT INTO tipo_suceso (id_tiposuceso, clave, id_criterioaceptacion, descripcion, sistema, status) VALUES
 (2,'FormCancelarFolioVenta',1,'CANCELACION DE VENTA','SISTEMA PUNTO DE VENTA',1),
 (20,'FormCancelacionGastosMovtos',1,'CANCELACION DE GASTO','SISTEMA ADMINISTRATIVO',1),
 (21,'FormAbonosProveedor',1,'MOVIMIENTO ABONOSPROVEEDOR','SISTEMA ADMINISTRATIVO',1),
 (22,'FormAjustesInventario',1,'MOVIMIENTO AJUSTESINVENTARIO','SISTEMA ADMINISTRATIVO',1),
 (23,'FormCancelarConversion',1,'MOVIMIENTO CANCELARCONVERSION','SISTEMA ADMINISTRATIVO',1),
 (24,'FormCompraProveedores',1,'MOVIMIENTO COMPRAPROVEEDORES','SISTEMA ADMINISTRATIVO',1),
 (25,'FormCuentasporPagar',1,'MOVIMIENTO CUENTASPORPAGAR','SISTEMA ADMINISTRATIVO',1),
 (26,'FormDetallesVentas',1,'MOVIMIENTO DETALLESVENTAS','SISTEMA ADMINISTRATIVO',1),
 (27,'FormProduccion',1,'MOVIMIENTO PRODUCCION','SISTEMA ADMINISTRATIVO',1),
 (28,'FormSobrantes',1,'MOVIMIENTO SOBRANTES','SISTEMA ADMINISTRATIVO',1),
 (29,'FormVentasInternas',1,'MOVIMIENTO VENTASINTERNAS','SISTEMA ADMINISTRATIVO',1),
 (30,'FormFaltantes',1,'MOVIMIENTO FALTANTES','SISTEMA ADMINISTRATIVO',1);
INSERT INTO sucesos_motivos (id_sucursal, id_tiposuceso, motivo, status) SELECT 1, id_tiposuceso, 'OTRO', 1 FROM tipo_suceso;
INSERT INTO color (id_color, nombre, fondo, fuente, status) VALUES (1,'ROJO',-65536,-1,1);
-- Call-centre time limits in minutes; columnagrid is the column of FormReporteTiemposCallcenter's grid.
INSERT INTO diferencia_tiempo (clave, id_color, columnagrid, minutos, status) VALUES
 ('DIF1',1,3,5,1), ('DIF2',1,5,5,1), ('DIF3',1,7,10,1), ('DIF4',1,9,20,1), ('DIF5',1,12,45,1);
-- Complaint types and response times that Alta Quejas offers (no window writes them).
INSERT INTO tipoqueja (id_tipoqueja, tipo, status) VALUES (1,'PRODUCTO',1), (2,'SERVICIO',1), (3,'TIEMPO DE ENTREGA',1);
INSERT INTO tipotiempo (id_tipotiempo, descripcion, status) VALUES (1,'INMEDIATA',1), (2,'24 HORAS',1), (3,'48 HORAS',1);
-- Mail addresses: the call-centre complaint report (correosync) and zone 1's timed call-centre times report.
INSERT INTO correosync (callcenter, correo) VALUES (1,'admin@localhost');
UPDATE zona SET correo = 'admin@localhost' WHERE id_zona = 1;

-- The branch database holds its own copies of the shared catalogues.
INSERT INTO lannenex.sucursal SELECT * FROM sucursal;
INSERT INTO lannenex.usuario SELECT * FROM usuario;
INSERT INTO lannenex.tipoventa SELECT * FROM tipoventa;
INSERT INTO lannenex.tipopagoventa SELECT * FROM tipopagoventa;
INSERT INTO lannenex.tipo_suceso SELECT * FROM tipo_suceso;
INSERT INTO lannenex.criterios_aceptacion SELECT * FROM criterios_aceptacion;
-- Shortage types (the reports name 1 CAJA, 2 INVENTARIO, 3 DEPOSITO).
INSERT INTO tipofaltante (id_tipofaltante, tipo, status) VALUES (1,'CAJA',1), (2,'INVENTARIO',1), (3,'DEPOSITO',1);
-- Articles the bread and tortilla orders name by id (FormAumentoPedidoPan, FormReportePedidoPan, FormSupervisorHorneados).
INSERT INTO articulo (id_articulo, nombre, clave, status) VALUES (61,'TORTILLA','TORTILLA',1), (217,'PAN COLCHON','PAN COLCHON',1), (309,'PAN BAGUETTE','PAN BAGUETTE',1);

-- Rows the jobs found missing.
-- The selling branches 2-15 that the per-branch reports name (FormAnalisisDetalleVentaNuevo: 2 SUCLO ... 15 SUCGA):
-- with 26 and 30 they are the sixteen that FormReporteVentaPromocion maps to its sixteen columns, and with branches 1-16
-- all present, index 16 of FormTransferenciaInterna's area list (SELECCIONA AREA, then the branches by id) is PLANTA,
-- the area that holds the non-inventory articles it transfers.
INSERT INTO sucursal (id_sucursal, nombre, clave, ip, id_zona, servidor, venta, administrativo, invperpetuo, usaescaner, status, orden) VALUES
 (3,'SUCURSAL 3','SUCCE','127.0.0.1',1,0,1,0,1,0,1,3), (4,'SUCURSAL 4','SUCJU','127.0.0.1',1,0,1,0,1,0,1,4),
 (6,'SUCURSAL 6','SUCCA','127.0.0.1',1,0,1,0,1,0,1,6), (7,'SUCURSAL 7','SUCZD','127.0.0.1',1,0,1,0,1,0,1,7),
 (8,'SUCURSAL 8','SUCSR','127.0.0.1',1,0,1,0,1,0,1,8), (9,'SUCURSAL 9','SUCBI','127.0.0.1',1,0,1,0,1,0,1,9),
 (10,'SUCURSAL 10','SUCVG','127.0.0.1',1,0,1,0,1,0,1,10), (11,'SUCURSAL 11','SUCVU','127.0.0.1',1,0,1,0,1,0,1,11),
 (12,'SUCURSAL 12','SUCAL','127.0.0.1',1,0,1,0,1,0,1,12), (13,'SUCURSAL 13','SUCPS','127.0.0.1',1,0,1,0,1,0,1,13),
 (14,'SUCURSAL 14','SUCGP','127.0.0.1',1,0,1,0,1,0,1,14), (15,'SUCURSAL 15','SUCGA','127.0.0.1',1,0,1,0,1,0,1,15);
INSERT INTO usuariosucursal (id_usuario, id_usuariosucursalalta, id_sucursal, id_sucursalalta, status)
 SELECT 5, 1, id_sucursal, 1, 1 FROM sucursal WHERE id_sucursal BETWEEN 3 AND 15 AND id_sucursal <> 5;
INSERT INTO lannenex.sucursal SELECT * FROM sucursal WHERE id_sucursal BETWEEN 3 AND 15 AND id_sucursal <> 5;
-- Payment types of a shortage (Cobro Faltantes; FormCobroFaltantes pays with 1).
INSERT INTO tipopagofaltante (id_tipopagofaltante, tipo, status) VALUES (1,'EFECTIVO',1), (2,'DESCUENTO NOMINA',1);
-- The states of Mexico (Alta Ciudad).
INSERT INTO estado (id_estado, estado, status) VALUES
 (1,'AGUASCALIENTES',1), (2,'BAJA CALIFORNIA',1), (3,'BAJA CALIFORNIA SUR',1), (4,'CAMPECHE',1), (5,'COAHUILA',1),
 (6,'COLIMA',1), (7,'CHIAPAS',1), (8,'CHIHUAHUA',1), (9,'CIUDAD DE MEXICO',1), (10,'DURANGO',1), (11,'GUANAJUATO',1),
 (12,'GUERRERO',1), (13,'HIDALGO',1), (14,'JALISCO',1), (15,'ESTADO DE MEXICO',1), (16,'MICHOACAN',1), (17,'MORELOS',1),
 (18,'NAYARIT',1), (19,'NUEVO LEON',1), (20,'OAXACA',1), (21,'PUEBLA',1), (22,'QUERETARO',1), (23,'QUINTANA ROO',1),
 (24,'SAN LUIS POTOSI',1), (25,'SINALOA',1), (26,'SONORA',1), (27,'TABASCO',1), (28,'TAMAULIPAS',1), (29,'TLAXCALA',1),
 (30,'VERACRUZ',1), (31,'YUCATAN',1), (32,'ZACATECAS',1);
-- Measure types of the sale articles (promotion report, Alta Articulos).
INSERT INTO tipomedidaarticulo (id_tipomedidaarticulo, tipo, status) VALUES (1,'PIEZA',1), (2,'KILO',1);
-- Buttons that a designer disables and only a permission enables (ClassPerfiles.PermisosVentana), granted to profile 5.
INSERT INTO ventanadetalles (id_ventanadetalles, id_ventana, nombre, nombreobjeto, tipoobjeto, status) VALUES
 (1,42,'HUELLA','TSHuella','ToolStripButton',1), (2,157,'REIMPRIMIR','TSReimprimir','ToolStripButton',1),
 (3,78,'CONTRARECIBOS','TSContrarecibos','ToolStripButton',1), (4,80,'DINERO','rbDinero','RadioButton',1),
 (5,89,'GUARDAR','TSGuardar','ToolStripButton',1), (6,99,'GUARDAR','TSGuardar','ToolStripButton',1),
 (7,234,'ELIMINAR','TSEliminar','ToolStripButton',1), (8,234,'MODIFICAR','TSModificar','ToolStripButton',1);
INSERT INTO perfildetalle (id_perfil, id_ventana, id_ventanadetalle, status) SELECT 5, id_ventana, id_ventanadetalles, 1 FROM ventanadetalles;
-- Unit, line (of an area the plant supplies), inventory type, identificador and group of the seeded articles; group 1000
-- is the one ClassArticulo.Alta gives every new article.
INSERT INTO unidad (id_unidad, unidad, contenedor, status) VALUES (1,'PIEZA',0,1);
INSERT INTO area (id_area, area, id_sucursalproveedor, status) VALUES (1,'PANADERIA',16,1);
INSERT INTO linea (id_linea, linea, id_area, status) VALUES (1,'PANADERIA',1,1);
INSERT INTO tipoinventario (id_tipoinventario, tipo, dias, status) VALUES (1,'PERECEDERO',1,1);
INSERT INTO grupoarticulo (id_grupoarticulo, nombre, activo) VALUES (1000,'GENERAL',1);
UPDATE articulo SET id_unidad = 1, id_linea = 1, id_tipoarticulo = 1, id_tipoinventario = 1, id_grupoarticulo = 1000,
 identificador = LEFT(nombre, 1) WHERE id_articulo IN (61, 217, 309);
-- Every selling branch holds article 61 (TORTILLA) in its inventory (FormSupervisorHorneados' branch list).
INSERT INTO inventario (id_articulo, id_sucursal, id_tiposalida, status) SELECT 61, id_sucursal, 1, 1 FROM sucursal WHERE venta = 1;
