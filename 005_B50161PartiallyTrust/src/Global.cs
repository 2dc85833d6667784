/*
 * Application class whose constructor calls an empty InitializeComponent, and whose application,
 * session, request, authentication and error handlers all have empty bodies. It therefore adds no
 * behaviour beyond the HttpApplication base.
 */
using System;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;

namespace B501_61_PartiallyTrust
{
	public partial class Global : System.Web.HttpApplication
	{
		/// <summary>
		/// Runs once for each application instance. InitializeComponent currently does nothing.
		/// </summary>
		public Global()
		{
			InitializeComponent();
		}

		private void InitializeComponent()
		{
		}

		public void Application_Start(Object sender, EventArgs e)
		{
		}

		public void Session_Start(Object sender, EventArgs e)
		{
		}

		public void Application_BeginRequest(Object sender, EventArgs e)
		{
		}

		public void Application_AuthenticateRequest(Object sender, EventArgs e)
		{
		}

		public void Application_Error(Object sender, EventArgs e)
		{
		}

		public void Session_End(Object sender, EventArgs e)
		{
		}

		public void Application_End(Object sender, EventArgs e)
		{
		}
	}
}
