/*
 * Wraps a COM bitmap control for Windows Forms through AxHost. AxHost creates the control from the
 * class ID, and AttachInterfaces then casts the created object to IEFIGLBitmap and stores it in
 * ocx. Every property and method forwards its arguments unchanged to ocx and returns its result.
 * Before that, each one throws InvalidActiveXStateException if ocx is still null.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalroRix;
namespace AxCalroRix
{
	[AxHost.ClsidAttribute("{8545ab8b-eeef-4e26-ad50-5c744143d1b8}")]
	[DesignTimeVisibleAttribute(true)]
	public class AxEFIGLBitmap : AxHost
	{
		/// <summary>
		/// Only AttachInterfaces assigns this field. It stays null if that cast failed, and then
		/// every member below throws.
		/// </summary>
		private IEFIGLBitmap	ocx;
		/// <summary>
		/// The string given to AxHost repeats the class ID in ClsidAttribute, so keep the two
		/// identical when either one changes.
		/// </summary>
		public AxEFIGLBitmap() : base("8545ab8b-eeef-4e26-ad50-5c744143d1b8")
		{
		}

		/// <summary>
		/// DispId ties the property to its dispatch member on the control. Hidden stops the forms
		/// designer from writing the value into generated code, so set it at run time once the
		/// control exists.
		/// </summary>
		[DispId(1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual object Picture
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Picture;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Picture = value;
			}
		}

		[DispId(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Transparent
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Transparent", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Transparent;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Transparent", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Transparent = value;
			}
		}

		[DispId(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Priorite
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Priorite", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Priorite;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("Priorite", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Priorite = value;
			}
		}

		[DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int largeur
		{
			// largeur and hauteur have getters only, so this wrapper gives no way to write them.
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("largeur", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.largeur;
			}
		}

		[DispId(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int hauteur
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("hauteur", AxHost.ActiveXInvokeKind.PropertyGet);
				}

				return ocx.hauteur;
			}
		}
		/// <summary>
		/// Methodes
		/// </summary>
		public virtual void setPosition(double x, double y, double z)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setPosition", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setPosition(x, y, z);
		}

		public virtual void setTransparentColor(int r, int g, int b)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setTransparentColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setTransparentColor(r, g, b);
		}

		public virtual void setOrigine(double x, double y)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setOrigine", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setOrigine(x, y);
		}

		public virtual object Copie()
		{	
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("Copie", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Copie();
		}

		/// <summary>
		/// The arguments are ref, so callers must assign x, y and z before the call. Whatever
		/// ocx.getPosition leaves in them is what the caller gets back.
		/// </summary>
		public virtual void getPosition(ref double x, ref double y, ref double z)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("getPosition", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.getPosition(ref x, ref y, ref z);
		}
		/// <summary>
		/// AxHost calls this once the underlying control exists. Any exception from GetOcx or the
		/// cast is caught and dropped, which leaves ocx null instead of failing control creation.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx =  (IEFIGLBitmap) GetOcx();
			}
			catch (Exception)
			{
			}
		}

	}
}
