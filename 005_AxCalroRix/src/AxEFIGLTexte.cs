/*
 * Exposes the COM text control IEFIGLTexte to Windows Forms through AxHost, in the same pattern as
 * the bitmap wrapper. The base class creates the control from its class ID, and AttachInterfaces
 * stores the cast object in ocx. Each property and method then forwards to ocx after a null check,
 * which throws InvalidActiveXStateException naming the member and the kind of access. The members
 * cover the text, its pixel height, selection settings, a group of Cotation settings, a numeric
 * value, colour, position, a copy and a pixel rectangle. Nothing is cached here, so every get
 * reads the control again.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalroRix;
namespace AxCalroRix
{
	[AxHost.ClsidAttribute("{25566b3c-7d7c-4327-b44e-faab860fbdda}")]
	[DesignTimeVisibleAttribute(true)]
	public class AxEFIGLTexte : AxHost
	{
		/// <summary>
		/// Only AttachInterfaces assigns this field. It remains null when the cast there fails, and
		/// then every member below throws.
		/// </summary>
		private IEFIGLTexte	ocx;

		/// <summary>
		/// This string must name the same class ID as ClsidAttribute above, because AxHost creates
		/// the control from it.
		/// </summary>
		public AxEFIGLTexte() : base("25566b3c-7d7c-4327-b44e-faab860fbdda")
		{
		}

		/// <summary>
		/// The dispatch ids in this class run from 6 but are not consecutive: 13, 14 and 22 are
		/// absent. Keep each id as it is rather than renumbering to close the gaps.
		/// </summary>
		[DispId(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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

		/// <summary>
		/// The string is passed straight through. The wrapper applies no null or length check, so
		/// any such rule is up to the control.
		/// </summary>
		[DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string Texte
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Texte", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Texte;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Texte", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Texte = value;
			}
		}

		[DispId(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int HauteurPixels
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("HauteurPixels", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.HauteurPixels;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("HauteurPixels", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.HauteurPixels = value;
			}
		}

		/// <summary>
		/// NomSelection and TypeSelection are plain ints forwarded as received, with no range check
		/// in the wrapper.
		/// </summary>
		[DispId(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int NomSelection
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("NomSelection", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.NomSelection;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("NomSelection", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.NomSelection = value;
			}
		}

		[DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int TypeSelection
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("TypeSelection", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TypeSelection;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("TypeSelection", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TypeSelection = value;
			}
		}

		[DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool PushTypeSelection
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("PushTypeSelection", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.PushTypeSelection;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("PushTypeSelection", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.PushTypeSelection = value;
			}
		}

		[DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ToujoursLisible
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("ToujoursLisible", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ToujoursLisible;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("ToujoursLisible", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ToujoursLisible = value;
			}
		}

		/// <summary>
		/// TypeCotation through LongueurFlecheCotationPX use dispatch ids 15 to 19.
		/// DecalageCotation is the only double among them, and the others are ints.
		/// </summary>
		[DispId(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int TypeCotation
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("TypeCotation", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TypeCotation;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("TypeCotation", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TypeCotation = value;
			}
		}

		[DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double DecalageCotation
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("DecalageCotation", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.DecalageCotation;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("DecalageCotation", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.DecalageCotation = value;
			}
		}

		[DispId(17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DecalageTexteCotationPX
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("DecalageTexteCotationPX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.DecalageTexteCotationPX;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("DecalageTexteCotationPX", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.DecalageTexteCotationPX = value;
			}
		}

		[DispId(18), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int AjoutCotationPX
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("AjoutCotationPX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.AjoutCotationPX;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("AjoutCotationPX", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.AjoutCotationPX = value;
			}
		}

		[DispId(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int LongueurFlecheCotationPX
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("LongueurFlecheCotationPX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LongueurFlecheCotationPX;
			}
			set
			{
				if (ocx == null)
				{
						throw new AxHost.InvalidActiveXStateException("LongueurFlecheCotationPX", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.LongueurFlecheCotationPX = value;
			}
		}

		/// <summary>
		/// The wrapper sets Value and IsNumeric independently. Writing one here does not touch the
		/// other.
		/// </summary>
		[DispId(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double Value
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Value;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Value = value;
			}
		}

		[DispId(21), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IsNumeric
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("IsNumeric", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.IsNumeric;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("IsNumeric", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.IsNumeric = value;
			}
		}

		[DispId(23), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool UseNumericSize
		{
			get
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("UseNumericSize", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.UseNumericSize;
			}
			set
			{	
				if (ocx == null)
				{	
						throw new AxHost.InvalidActiveXStateException("UseNumericSize", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.UseNumericSize = value;
			}
		}

		/// <summary>
		/// Colour components are doubles here, whereas the bitmap wrapper's setTransparentColor
		/// takes ints. Nothing is converted, so pass values on the scale the control expects.
		/// </summary>
		public virtual void setColor(double r, double g, double b, double alpha)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setColor(r, g, b, alpha);
		}

		/// <summary>
		/// The fourth argument, reference, is an int sent along with the coordinates. getPosition
		/// returns it in the same position.
		/// </summary>
		public virtual void setPosition(double x, double y, double z, int reference)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setPosition", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setPosition(x, y, z, reference);
		}

		/// <summary>
		/// These parameters are out, so callers need not initialise them, unlike the ref getters of
		/// the bitmap and triangle wrappers. When ocx is null the method throws before assigning
		/// any of them.
		/// </summary>
		public virtual void getPosition(out double x, out double y, out double z, out int reference)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("getPosition", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.getPosition(out x, out y, out z, out reference);
		}

		/// <summary>
		/// Two 3D points travel as six doubles, first x1, y1, z1 and then x2, y2, z2. Swapping the
		/// groups passes the points in the other order.
		/// </summary>
		public virtual void setPointsCotation(double x1, double y1, double z1, double x2, double y2, double z2)
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("setPointsCotation", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.setPointsCotation(x1, y1, z1, x2, y2, z2);
		}

		/// <summary>
		/// The result comes back as an untyped object, so callers must cast it to whatever type the
		/// control actually returns.
		/// </summary>
		public virtual object GetPixelRect()
		{	
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("GetPixelRect", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.GetPixelRect();
		}

		/// <summary>
		/// Like GetPixelRect, the copy is returned as object and must be cast by the caller.
		/// </summary>
		public virtual object Copie()
		{
			if (ocx == null)
			{
					throw new AxHost.InvalidActiveXStateException("Copie", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Copie();
		}
		/// <summary>
		/// This runs when AxHost has created the control. A failing GetOcx or cast is swallowed, so
		/// the failure shows up later as InvalidActiveXStateException on first use.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx =  (IEFIGLTexte) GetOcx();
			}
			catch (Exception)
			{
			}
		}

	}
}
