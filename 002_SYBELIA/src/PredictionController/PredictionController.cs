using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;

namespace SYBELIA.PredictionController
{
    /// <summary>
    /// Web reference proxy of the PYXIS prediction engine controller (SOAP 1.1, document/literal).
    /// The caller sets Url before calling.
    /// </summary>
    [WebServiceBinding(Name = "PredictionControllerSoap", Namespace = "http://tempuri.org/")]
    public partial class PredictionController : SoapHttpClientProtocol
    {
        /// <summary>Asks the engine to restart so it loads the updated model.</summary>
        [SoapDocumentMethod("http://tempuri.org/StartRestart", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/",
            Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void StartRestart()
        {
            this.Invoke("StartRestart", new object[0]);
        }
    }
}
