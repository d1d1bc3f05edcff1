/*
 * Page code-behind holding a command_line_builder field; its load handler does nothing.
 */
using System;
using System.Web.UI;

namespace Web
{
	public class job_builder : Page
	{
		protected command_line_builder commandlinebuilder;

		protected void Page_Load(object sender, EventArgs e)
		{

		}
	}
}
