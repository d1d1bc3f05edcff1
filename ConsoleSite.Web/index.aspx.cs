/*
 * Web page code-behind whose load handler is empty, so it adds no behavior.
 */
using System;
using System.Data.SqlClient;
using System.Web.UI;

using BL;

namespace Web
{		
    public class index : Page
	{
		protected void Page_Load(object sender, EventArgs e)
		{
			
		}
    }
}
