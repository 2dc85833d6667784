/*
 * Page with three buttons, each writing one piece of host information into its own label: the
 * machine name from the environment, the full text of a file on the C drive, and the Windows
 * account name the request runs as. The constructor hooks Page_Init and Page_Load. A button click
 * reaches its handler only after the matching Button property has been assigned, because the
 * setters are where the Click subscriptions are made. Labels 1, 3 and 5 are stored here but never
 * written.
 */
using System;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;

namespace B501_61_PartiallyTrust
{
	public partial class WebForm1 : System.Web.UI.Page
	{

		public WebForm1()
		{
			// Page refers to this same instance, so this subscribes Page_Init to the page's own
			// Init event.
			Page.Init += new System.EventHandler(Page_Init);
			this.Load += new System.EventHandler(this.Page_Load);
		}

		private void InitializeComponent()
		{
		}

		/// <summary>
		/// Backing fields. Code in this class reads and writes them only through the properties
		/// below.
		/// </summary>
		private global::System.Web.UI.WebControls.Label _Label1, _Label2, _Label3, _Label4, _Label5, _Label6;
		private global::System.Web.UI.WebControls.Button _Button1, _Button2, _Button3;
		
		protected virtual global::System.Web.UI.WebControls.Label Label1 {
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				// Both null checks have empty bodies, so the setter only stores the value. Labels
				// 2 through 6 follow the same shape.
				if ((_Label1 != null)) {
				}
				_Label1 = value;
				if ((_Label1 != null)) {
				}
			}
			get {
				return _Label1;
			}
		}
		
		protected virtual global::System.Web.UI.WebControls.Button Button1 {
			// Synchronized locks the instance while the setter runs. The old button's handler is
			// removed before the new one is attached, so reassigning the property never leaves the
			// discarded button wired or stacks a second handler on the same button.
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if ((_Button1 != null)) {
					_Button1.Click -= new System.EventHandler(Button1_Click);
				}
				_Button1 = value;
				if ((_Button1 != null)) {
					_Button1.Click += new System.EventHandler(Button1_Click);
				}
			}
			get {
				return _Button1;
			}
		}
		
		protected virtual global::System.Web.UI.WebControls.Label Label2 {
			get {
				return _Label2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if ((_Label2 != null)) {
				}
				_Label2 = value;
				if ((_Label2 != null)) {
				}
			}
		}

		protected virtual global::System.Web.UI.WebControls.Label Label3 {
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if ((_Label3 != null)) {
				}
				_Label3 = value;
				if ((_Label3 != null)) {
				}
			}
			get {
				return _Label3;
			}
		}
		
		/// <summary>
		/// Same detach-then-attach pattern as Button1, wired to Button2_Click.
		/// </summary>
		protected virtual global::System.Web.UI.WebControls.Button Button2 {
			get {
				return _Button2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if ((_Button2 != null)) {
					_Button2.Click -= new System.EventHandler(Button2_Click);
				}
				_Button2 = value;
				if ((_Button2 != null)) {
					_Button2.Click += new System.EventHandler(Button2_Click);
				}
			}
		}
		
		protected virtual global::System.Web.UI.WebControls.Label Label4 {
			get {
				return _Label4;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if ((_Label4 != null)) {
				}
				_Label4 = value;
				if ((_Label4 != null)) {
				}
			}
		}
		
		protected virtual global::System.Web.UI.WebControls.Label Label5 {
			get {
				return _Label5;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if ((_Label5 != null)) {
				}
				_Label5 = value;
				if ((_Label5 != null)) {
				}
			}
		}
		
		/// <summary>
		/// Same detach-then-attach pattern as Button1, wired to Button3_Click.
		/// </summary>
		protected virtual global::System.Web.UI.WebControls.Button Button3 {
			get {
				return _Button3;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if ((_Button3 != null)) {
					_Button3.Click -= new System.EventHandler(Button3_Click);
				}
				_Button3 = value;
				if ((_Button3 != null)) {
					_Button3.Click += new System.EventHandler(Button3_Click);
				}
			}
		}
		
		protected virtual global::System.Web.UI.WebControls.Label Label6 {
			get {
				return _Label6;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if ((_Label6 != null)) {
				}
				_Label6 = value;
				if ((_Label6 != null)) {
				}
			}
		}

		/// <summary>
		/// Runs on the Init event wired in the constructor. InitializeComponent is empty, so this
		/// has no effect.
		/// </summary>
		private void Page_Init(Object sender, EventArgs e)
		{
			InitializeComponent();
		}

		private void Page_Load(object sender, System.EventArgs e)
		{
		}

		private void Button1_Click(object sender, System.EventArgs e)
		{
			// GetEnvironmentVariable returns null when the variable is unset, and assigning null
			// to Text leaves the label empty.
			Label2.Text = System.Environment.GetEnvironmentVariable("COMPUTERNAME");
		}

		private void Button2_Click(object sender, System.EventArgs e)
		{
			// If the file can't be opened, the constructor throws and the exception propagates out
			// of the click handler. Otherwise ReadToEnd places the file's full text in Label4.
			System.IO.StreamReader objStreamReader = new System.IO.StreamReader("c:\\\\boot.ini");
			Label4.Text = objStreamReader.ReadToEnd();
			objStreamReader.Close();
		}

		private void Button3_Click(object sender, System.EventArgs e)
		{
			Label6.Text = System.Security.Principal.WindowsIdentity.GetCurrent().Name;
		}
	}
}
