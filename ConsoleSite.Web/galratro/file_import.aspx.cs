/*
 * Web page code-behind holding a tix_parser field; its load handler is empty.
 */
using System;
using System.Web.UI;

namespace Web.galratro
{
	public class file_import : Page
	{
		protected tix_parser tixparser;
		
		protected void Page_Load(object sender, EventArgs e)
		{

		}
	}
}
