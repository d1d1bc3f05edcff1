/*
 * Web page code-behind with an empty load handler, so it adds no behavior.
 */
using System;
using System.Web.UI;

namespace Web
{	
	public class search_results : Page
	{
		protected void Page_Load(object sender, EventArgs e)
		{
		
		}
	}
}
