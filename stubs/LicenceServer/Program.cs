// Stands in for the vendor's licence servers, which can't be had here: the REST licence API and
// CRM token API that 002 PrideTor's RegistrationApi calls (/AuthTokenV1/AuthToken, /LicenseV2/*)
// and the SOAP licence service behind 004's GalreRenLicense.GetLicenseFileSoapClient.
// It refuses every request, as such a server does for an unknown customer: it never issues a
// licence, a token, a site-key hash or a profile.
// Usage: dotnet LicenceServer.dll --port <port>      (listens on 127.0.0.1 only)
using System;
using System.IO;
using System.Net;
using System.Text;
using System.Xml.Linq;

static class Program
{
    const string Refusal = "Licence request refused: no licence is registered for these details.";

    static int Main(string[] args)
    {
        int port = 18080;
        for (int i = 0; i < args.Length - 1; i++)
            if (args[i] == "--port") port = int.Parse(args[i + 1]);

        var listener = new HttpListener();
        listener.Prefixes.Add($"http://127.0.0.1:{port}/");
        listener.Start();
        Console.WriteLine($"Licence server stand-in refusing on http://127.0.0.1:{port}/");
        while (true)
        {
            HttpListenerContext ctx = listener.GetContext();
            try { Answer(ctx); }
            catch (Exception ex) { Console.Error.WriteLine(ex.Message); }
            finally { ctx.Response.Close(); }
        }
    }

    static void Answer(HttpListenerContext ctx)
    {
        HttpListenerRequest req = ctx.Request;
        string body;
        using (var reader = new StreamReader(req.InputStream, req.ContentEncoding ?? Encoding.UTF8))
            body = reader.ReadToEnd();
        Console.WriteLine($"{req.HttpMethod} {req.Url.PathAndQuery}");

        string contentType = req.ContentType ?? "";
        if (req.Headers["SOAPAction"] != null || contentType.Contains("soap+xml") || body.TrimStart().StartsWith("<"))
            AnswerSoap(ctx, body, contentType);
        else
            AnswerRest(ctx);
    }

    // REST (RegistrationApi): a TxnResp error body with a non-200 status, which
    // APITools.ScanAPIResponse and GetAuthToken turn into IsSuccess = false and this message.
    // ErrorCode stays empty: CheckSiteKey reads a key hash from it, and none is given.
    static void AnswerRest(HttpListenerContext ctx)
    {
        string path = ctx.Request.Url.AbsolutePath.TrimEnd('/');
        HttpStatusCode status;
        string msg;
        if (path.EndsWith("/AuthTokenV1/AuthToken", StringComparison.OrdinalIgnoreCase))
        {
            status = HttpStatusCode.Unauthorized;
            msg = "Invalid user name or password.";
        }
        else if (path.IndexOf("/LicenseV2/", StringComparison.OrdinalIgnoreCase) >= 0)
        {
            status = HttpStatusCode.Forbidden;
            msg = Refusal;
        }
        else
        {
            status = HttpStatusCode.NotFound;
            msg = "No such API.";
        }
        string json = "{\"isSuccess\":false,\"txnOutCome\":\"" + msg + "\",\"ErrorCode\":\"\"}";
        Write(ctx.Response, (int)status, "application/json; charset=utf-8", json);
    }

    // SOAP (GetLicenseFileSoap, document/literal, SOAP 1.1 or 1.2): every operation answers
    // <OpResponse><OpResult><Result><Response>refusal</Response></Result></OpResult></OpResponse>.
    // The result is the XElement the proxy hands back; the callers read its "Response" element,
    // and any text but their success words ("Record Found", "success") is a refusal.
    static void AnswerSoap(HttpListenerContext ctx, string body, string contentType)
    {
        XNamespace svc = "http://www.galreren.co.in/";
        bool soap12 = contentType.Contains("soap+xml");
        XNamespace env = soap12 ? "http://www.w3.org/2003/05/soap-envelope" : "http://schemas.xmlsoap.org/soap/envelope/";
        string op = null;
        try
        {
            XElement envelope = XElement.Parse(body);
            foreach (XElement b in envelope.Elements())
                if (b.Name.LocalName == "Body")
                    foreach (XElement first in b.Elements()) { op = first.Name.LocalName; break; }
        }
        catch (Exception) { }

        if (op == null)
        {
            var fault = new XElement(env + "Envelope", new XElement(env + "Body",
                new XElement(env + "Fault", new XElement("faultcode", "soap:Client"),
                    new XElement("faultstring", "The request is not a SOAP message."))));
            Write(ctx.Response, 500, soap12 ? "application/soap+xml; charset=utf-8" : "text/xml; charset=utf-8", fault.ToString());
            return;
        }
        var reply = new XElement(env + "Envelope",
            new XAttribute(XNamespace.Xmlns + "soap", env.NamespaceName),
            new XElement(env + "Body",
                new XElement(svc + (op + "Response"),
                    new XElement(svc + (op + "Result"),
                        new XElement("Result", new XElement("Response", Refusal))))));
        Write(ctx.Response, 200, soap12 ? "application/soap+xml; charset=utf-8" : "text/xml; charset=utf-8",
            "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + reply.ToString(SaveOptions.DisableFormatting));
    }

    static void Write(HttpListenerResponse resp, int status, string contentType, string text)
    {
        byte[] bytes = Encoding.UTF8.GetBytes(text);
        resp.StatusCode = status;
        resp.ContentType = contentType;
        resp.ContentLength64 = bytes.Length;
        resp.OutputStream.Write(bytes, 0, bytes.Length);
    }
}
