/*
 * Page code-behind holding a documentation field; its load handler is left empty.
 */
using System;
using System.Data.SqlClient;
using System.Web.UI;

using BL;

namespace Web
{
	public class support : Page
	{
		protected documentation documentation;
		
		protected void Page_Load(object sender, EventArgs e)
		{
		
		}
	}	
}
