namespace RegistrazioneIntrastat2024.ServizioAttivazioniIntra2024
{
    using System.CodeDom.Compiler;


    [GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")]
    public delegate void VerificaLicenzaCompletedEventHandler(object sender, VerificaLicenzaCompletedEventArgs e);
}
