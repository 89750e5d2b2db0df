/*
 * Wraps the COM triangle control IEFIGLTriangle for Windows Forms hosting. AxHost creates it from
 * the class ID, AttachInterfaces stores the cast object in ocx, and each member forwards to ocx
 * after throwing InvalidActiveXStateException when ocx is null. Points and normals are addressed
 * by an int index, which is passed through without any range check.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalroRix;
namespace AxCalroRix
{
	[AxHost.ClsidAttribute("{f37842e7-bdac-4efa-9776-df7758d0cc02}")]
	[DesignTimeVisibleAttribute(true)]
	public class AxEFIGLTriangle : AxHost
	{
		private IEFIGLTriangle	ocx;

		/// <summary>
		/// The base constructor's class ID must stay equal to the one in ClsidAttribute.
		/// </summary>
		public AxEFIGLTriangle() : base("f37842e7-bdac-4efa-9776-df7758d0cc02")
		{
		}

		/// <summary>
		/// This property is named Priority, while the bitmap and text wrappers call theirs
		/// Priorite.
		/// </summary>
		[DispId(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Priority
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Priority", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Priority;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("Priority", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Priority = value;
			}
		}

		/// <summary>
		/// index reaches the control unchecked, so any bound on it is enforced there or not at all.
		/// </summary>
		public virtual void setPoint(int index, double x, double y, double z)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setPoint", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setPoint(index, x, y, z);
		}

		public virtual void setColor(double r, double g, double b, double alpha)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setColor(r, g, b, alpha);
		}

		public virtual void setNormale(int index, double x, double y, double z)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setNormale", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setNormale(index, x, y, z);
		}

		/// <summary>
		/// getPoint and getNormale take ref arguments, so callers must assign x, y and z first.
		/// They then hold whatever the control wrote.
		/// </summary>
		public virtual void getPoint(int index, ref double x, ref double y, ref double z)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("getPoint", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.getPoint(index, ref x, ref y, ref z);
		}

		public virtual void getNormale(int index, ref double x, ref double y, ref double z)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("getNormale", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.getNormale(index, ref x, ref y, ref z);
		}

		/// <summary>
		/// The nine doubles are forwarded in this fixed order without checking or normalising.
		/// </summary>
		public virtual void setMaterial(double r, double g, double b, double alpha, double ambiant, double diffuse, double specular, double _Shininess, double emissive)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setMaterial", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setMaterial(r, g, b, alpha, ambiant, diffuse, specular, _Shininess, emissive);
		}
		/// <summary>
		/// Exceptions from GetOcx or the cast are caught, leaving ocx null so that each member
		/// later throws.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx =  (IEFIGLTriangle) GetOcx();
			}
			catch (Exception)
			{
			}
		}

	}
}
