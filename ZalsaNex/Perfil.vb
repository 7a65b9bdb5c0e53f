''' <summary>
''' The user profiles: the values of Usuario.idPerfil (Sesion.IdPerfil) that the pages compare, 1 to 13.
''' The pages name them under several names; each name below is the value that the same check takes
''' in the pages that write the number (e.g. 6 = read only, 3 = may edit inside a study, 13 = may edit
''' the parameters). Perfiles, TipoPerfil, EnumPerfil, PerfilEnum, EnumPerfiles, PerfilesSistema,
''' Enumerados.Perfil and Enumeraciones.Perfil are project imports of this class; PerfilUsuario,
''' Sesion.PerfilesSistema and WebCambios.Perfiles inherit it.
''' </summary>
Public MustInherit Class Perfil
    Public Const SuperAdmin As Integer = 1
    Public Const AdministradorColegio As Integer = 2
    Public Const Auditor As Integer = 3
    Public Const Autocontrol As Integer = 3
    Public Const Analista As Integer = 3
    Public Const administradorControl As Integer = 3
    Public Const Cliente As Integer = 3
    Public Const ConsultaRegional As Integer = 3
    Public Const ConsultorRiesgos As Integer = 3
    Public Const DIRECTOR_TI As Integer = 3
    Public Const Invitado As Integer = 3
    Public Const Supervisor As Integer = 3
    Public Const UsuarioFuncionario As Integer = 3
    Public Const UsuarioGeneral As Integer = 3
    Public Const UsuarioRegistrador As Integer = 3
    Public Const Colaborador As Integer = 4
    Public Const Contralor As Integer = 4
    Public Const ComiteEmpresa As Integer = 5
    Public Const CoordinadorEmpresa As Integer = 5
    Public Const Consultor As Integer = 6
    Public Const AdministradorCliente As Integer = 6
    Public Const AdministradorSeguridad As Integer = 6
    Public Const AuditorJunior As Integer = 6
    Public Const ConsultaTerrero As Integer = 6
    Public Const Consultor_Externo As Integer = 6
    Public Const Externo As Integer = 6
    Public Const Funcionario As Integer = 6
    Public Const InvitadoAnual As Integer = 6
    Public Const Observador As Integer = 6
    Public Const OFICIAL_CUMPLIMIENTO As Integer = 6
    Public Const Operaciones As Integer = 6
    Public Const ProveedorReadOnly As Integer = 6
    Public Const Seguridad As Integer = 6
    Public Const Transversal As Integer = 6
    Public Const Visitante As Integer = 6
    Public Const GestorEmpresa As Integer = 7
    Public Const UsuarioRegistroEstudio As Integer = 7
    Public Const GestorColegio As Integer = 8
    Public Const UsuarioServicioAlCliente As Integer = 8
    Public Const CoordinadorColegio As Integer = 9
    Public Const UsuarioConfiguracionBCP As Integer = 9
    Public Const UsuarioEjecucionBCP As Integer = 10
    Public Const RevisorEmpresa As Integer = 11
    Public Const UsuarioAnalistaAuditoria As Integer = 11
    Public Const RevisorColegio As Integer = 12
    Public Const UsuarioJefeAuditoria As Integer = 12
    Public Const Administrador As Integer = 13
    Public Const AdminEmpresa As Integer = 13
    Public Const AdministradorEmpresa As Integer = 13
    Public Const AdmininstradorSGUA As Integer = 13
    Public Const AdminSOLSARA As Integer = 13
    Public Const ADMINISTRADOR_SEPTIMA As Integer = 13
    Public Const Bufete As Integer = 13
    Public Const ConsultaCentral As Integer = 13
    Public Const ConsultorTecnico As Integer = 13
End Class

''' <summary>
''' The profile ids under the name ConsolidadoRIPorCategoria and ListarRelacionesEscenarioObjetivoControl use.
''' </summary>
Public MustInherit Class PerfilUsuario
    Inherits Perfil
End Class
