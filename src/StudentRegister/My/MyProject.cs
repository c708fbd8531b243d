namespace StudentRegister.My
{
    // ''' <summary>
    // ''' The default form instances that Visual Basic's My.Forms gives, for the one form opened by name
    // ''' </summary>
    internal static class MyProject
    {
        internal static class Forms
        {
            private static global::EstudanteMatricula.FrmEstudantes m_FrmEstudantes;

            public static global::EstudanteMatricula.FrmEstudantes FrmEstudantes
            {
                get
                {
                    if (m_FrmEstudantes == null || m_FrmEstudantes.IsDisposed)
                        m_FrmEstudantes = new global::EstudanteMatricula.FrmEstudantes();
                    return m_FrmEstudantes;
                }
            }
        }
    }
}
