namespace RegistrazioneIntrastat2024.ServizioAttivazioniIntra2024
{
    using System.CodeDom.Compiler;
    using System.ComponentModel;


    [GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")]
    public class VerificaLicenzaCompletedEventArgs : AsyncCompletedEventArgs
    {
        private readonly object[] results;

        internal VerificaLicenzaCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
        {
            this.results = results;
        }

        public string Result
        {
            get
            {
                this.RaiseExceptionIfNecessary();
                return (string)this.results[0];
            }
        }
    }
}
