/*
 * Draws a round dial whose needle shows an integer level between Minimum and Maximum, swept
 * clockwise over Angle degrees and centred on the top of the dial, and lets the user drag the
 * level with the left mouse button. Setting a property stores the value, clamping it where the
 * setter does, and calls Invalidate, so OnPaint redraws from the fields. The range and level
 * setters also raise Changed. A press inside the dial's box sets mEditing, and while it is set
 * OnMouseMove turns the pointer position into a level with ComputeLevel and assigns it through
 * Level. OnMouseUp clears the flag.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.ComponentModel;
using System.Windows.Forms;
using System.Diagnostics;

namespace SOLDERA.Controls {
	public enum TextAlign { Center, Left, Right }
	public delegate void ChangedEventHandler(object sender,EventArgs e);

	public class DialControl : System.Windows.Forms.Control {
		private int mMinimum;
		private int mMaximum;
		private int mLevel;
		private int mIntervals;
		/// <summary>
		/// True between a left press on the dial and the next mouse-up; it drives dragging and
		/// flips the bevel shading in OnPaint.
		/// </summary>
		private bool mEditing;
		private bool mShowLevel;
		private BorderStyle mBorderStyle;
		private Color mDialColor;
		private Color mNeedleColor;
		private int mDialHeight;
		private int mNeedleWidth;
		private string mTextFormat;
		private TextAlign mTextAlign;
		private bool mRangeIndicator;
		private int mRangeIndicatorWidth;
		private Color mRangeIndicatorColor;
		private Color mRangeOutIndicatorColor;
		private int mNeedleLength;
		/// <summary>
		/// Total sweep in degrees from the Minimum position to the Maximum position; the remaining
		/// 360-mAngle degrees form the gap at the bottom.
		/// </summary>
		private float mAngle=270;

		public event ChangedEventHandler Changed;

		/// <summary>
		/// 必要なデザイナ変数です。
		/// </summary>
		private System.ComponentModel.Container components = null;

		public DialControl() {
			InitializeComponent();

			//初期設定
			mTextFormat="";
			mMinimum=0;
			mMaximum=100;
			mLevel=50;
			mIntervals=360;
			mShowLevel=false;
			mEditing=false;
			mBorderStyle=BorderStyle.Fixed3D;
			mDialColor=SystemColors.ControlDark;
			mNeedleColor=SystemColors.ControlText;
			mDialHeight=1;
			mNeedleWidth=2;
			mNeedleLength=100;
			mTextAlign=TextAlign.Center;
		
		}

		/// <summary>
		/// 使用されているリソースに後処理を実行します。
		/// </summary>
		protected override void Dispose( bool disposing ) {
			if( disposing ) {
				if( components != null ) {
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region コンポーネント デザイナで生成されたコード
		/// <summary>
		/// デザイナ サポートに必要なメソッドです。
		/// このメソッドの内容をコード エディタで変更しないでください。
		/// </summary>
		private void InitializeComponent() {
			// 
			// DialControl
			// 
			this.Name="DialControl";
			this.Size=new System.Drawing.Size(224,192);
		}
		#endregion

		public int Minimum {
			get{
				return mMinimum;
			}
			set{
				mMinimum=value;
				// Only raises the level to the new minimum; the level is not checked against
				// Maximum here.
				if(mLevel<mMinimum)mLevel=mMinimum;
				Invalidate();
				OnChanged(EventArgs.Empty);
			}
		}

		public int Maximum {
			get{
				return mMaximum;
			}
			set{
				mMaximum=value;
				if(mLevel>mMaximum)mLevel=mMaximum;
				Invalidate();
				OnChanged(EventArgs.Empty);
			}
		}

		public int Level {
			get{
				return mLevel;
			}
			set{
				// Clamps to Maximum first and then Minimum, so if Minimum is above Maximum the
				// level ends at Minimum.
				if(value>mMaximum)value=mMaximum;
				if(value<mMinimum)value=mMinimum;
				mLevel=value;
				Invalidate();
				OnChanged(EventArgs.Empty);
			}
		}
		
		/// <summary>
		/// Number of steps the range is split into when dragging; ComputeLevel steps by
		/// Range/Intervals, at least 1.
		/// </summary>
		public int Intervals {
			get{
				return mIntervals;
			}
			set{
				if(value<1)value=1;
				mIntervals=value;
				Invalidate();
				OnChanged(EventArgs.Empty);
			}
		}

		public float Angle {
			get {
				return mAngle;
			}
			set {
				if(value<1)value=1;
				if(value>360)value=360;
				mAngle=value;
				Invalidate();
				OnChanged(EventArgs.Empty);
			}
		}

		private int Range {
			get {
				return mMaximum-mMinimum;
			}
		}
		
		public bool ShowLevel{
			get{
				return mShowLevel;
			}
			set{
				mShowLevel=value;
				Invalidate();
			}
		}

		protected override void OnPaint(PaintEventArgs e) {
			//ダイアルの半径
			float r=Size.Width/2-4-mRangeIndicatorWidth;
			if(r<4)r=4;
			float r2=Size.Height/2-4-mRangeIndicatorWidth;
			if(r2<4)r2=4;

			float rr=r;
			if(r2<rr)rr=r2;
			
			//ダイアルの位置
			float x=4+mRangeIndicatorWidth;
			float y=4+mRangeIndicatorWidth;
			float cx=rr+x;
			float cy=rr+y;

			// The formatted Text is drawn along the bottom edge of the control, at the left,
			// centred or right by TextAlign.
			if(ShowLevel){
				//文字の描画
				string txt=Text;
				SizeF sz=e.Graphics.MeasureString(txt,Font,Size.Width);
				Rectangle rect;
				if(TextAlign==TextAlign.Center){
					rect=new Rectangle((int)(Size.Width-sz.Width)/2,(int)(Size.Height-sz.Height),Size.Width,(int)sz.Height);
				}else if(TextAlign==TextAlign.Left){
					rect=new Rectangle(0,(int)(Size.Height-sz.Height),Size.Width,(int)sz.Height);
				}else{
					rect=new Rectangle((int)(Size.Width-sz.Width),(int)(Size.Height-sz.Height),Size.Width,(int)sz.Height);
				}
				e.Graphics.DrawString(txt,Font,new SolidBrush(ForeColor),rect);
			}

			//円を描画
			e.Graphics.FillEllipse(new SolidBrush(mDialColor),x,y,rr*2,rr*2);

			//針の角度を計算
			float angle=0;
			// Leaves the angle at 0 when the level equals Minimum, which also avoids dividing by
			// zero when Maximum equals Minimum.
			if(mLevel-mMinimum!=0){
				angle
					=mAngle/(mMaximum-mMinimum)*(mLevel-mMinimum);
			}
			//針の回転軸を移動
			e.Graphics.TranslateTransform(rr+x,rr+y);
			//針を回転
			e.Graphics.RotateTransform(angle+(180-mAngle/2));

			//針を描画
			Pen p1=new Pen(mNeedleColor, mNeedleWidth);
			e.Graphics.DrawLine(p1,0,rr-rr*mNeedleLength/100,0,rr);

			//元に戻す
			e.Graphics.RotateTransform(-(angle+(180-mAngle/2)));
			e.Graphics.TranslateTransform(-(rr+x),-(rr+y));


			//ペンのインスタンスを生成
			Pen p=new Pen(SystemColors.ControlDarkDark, mDialHeight);
			Pen p2=new Pen(SystemColors.ControlLightLight, mDialHeight);

			//レベルレンジ
			if(mRangeIndicator){
				// GDI+ arc angles run clockwise from the positive x axis, so 270-mAngle/2 starts
				// at the Minimum needle position and mAngle degrees covers the sweep; the second
				// arc fills the gap.
				e.Graphics.DrawArc(
					new Pen(mRangeIndicatorColor,RangeIndicatorWidth),
					x-mDialHeight-1F,
					y-mDialHeight-1F,
					(rr+mDialHeight+1F)*2,
					(rr+mDialHeight+1F)*2,
					270-mAngle/2, mAngle);
				e.Graphics.DrawArc(
					new Pen(mRangeOutIndicatorColor,RangeIndicatorWidth),
					x-mDialHeight-1F,
					y-mDialHeight-1F,
					(rr+mDialHeight+1F)*2,
					(rr+mDialHeight+1F)*2,
					270+mAngle/2, 360-mAngle);
				// Two half-circle arcs around the outside, light on the upper-left half and dark
				// on the lower-right half, give the ring a bevel.
				e.Graphics.DrawArc(p2, 
					x-mDialHeight-mRangeIndicatorWidth-1F, 
					y-mDialHeight-mRangeIndicatorWidth-1F,
					(rr+mDialHeight+mRangeIndicatorWidth+1F)*2, 
					(rr+mDialHeight+mRangeIndicatorWidth+1F)*2,
					-45,180);
				e.Graphics.DrawArc(p, 
					x-mDialHeight-mRangeIndicatorWidth-1F, 
					y-mDialHeight-mRangeIndicatorWidth-1F,
					(rr+mDialHeight+mRangeIndicatorWidth+1F)*2, 
					(rr+mDialHeight+mRangeIndicatorWidth+1F)*2,
					-225,180);
			}

			//操作スイッチ？
			if(!mEditing&&Enabled){
				e.Graphics.DrawArc(p, x, y, rr*2, rr*2,-45,180);
				e.Graphics.DrawArc(p2, x, y, rr*2, rr*2,-225,180);
			}else{
				e.Graphics.DrawArc(p2, x, y, rr*2, rr*2,-45,180);
				e.Graphics.DrawArc(p, x, y, rr*2, rr*2,-225,180);
			}

			//ボーダー
			switch(mBorderStyle){
				case BorderStyle.Fixed3D:
					ControlPaint.DrawBorder3D(e.Graphics,0,0,Width,Height,Border3DStyle.Sunken);
					break;
				case BorderStyle.FixedSingle:
					ControlPaint.DrawBorder3D(e.Graphics,0,0,Width,Height,Border3DStyle.Flat);
					break;
				case BorderStyle.None:
					break;
			}

		}

		protected override void OnSizeChanged(EventArgs e) {
			base.OnSizeChanged (e);

			Invalidate();
		}

		protected override void OnMouseDown(MouseEventArgs e) {
			base.OnMouseDown (e);

			if(e.Button==MouseButtons.Left){
				//ダイアルの半径
				float r=Size.Width/2-4;
				if(r<4)r=4;
				float r2=Size.Height/2-4;
				if(r2<4)r2=4;

				float rr=r;
				if(r2<rr)rr=r2;

				//ダイアルの位置
				float x=4;
				float y=4;

				// Hit test uses the square bounding the dial, so presses in its corners outside
				// the circle also start a drag.
				Rectangle rect=new Rectangle(0,0,(int)((rr+x)*2),(int)((rr+y)*2));
				if(rect.Contains(e.X,e.Y)){
					mEditing=true;
					Level=ComputeLevel(e.X,e.Y);
					Invalidate();
				}
			}
		}

		protected override void OnMouseMove(MouseEventArgs e) {
			base.OnMouseMove (e);
		
			if(mEditing){
				Level=ComputeLevel(e.X,e.Y);
			}
		}

		protected override void OnMouseUp(MouseEventArgs e) {
			base.OnMouseUp (e);
			
			mEditing=false;
			Invalidate();
		}

		/// <summary>
		/// Converts a point to a level: measures its angle clockwise from the top, shifts it so the
		/// Minimum position is 0, handles the gap, then steps through levels.
		/// </summary>
		private int ComputeLevel(int x, int y) {
			//ダイアルの半径
			double r=Size.Width/2-4;
			if(r<4)r=4;
			double r2=Size.Height/2-4;
			if(r2<4)r2=4;

			double rr=r;
			if(r2<rr)rr=r2;

			//ダイアルの位置
			double ox=4;
			double oy=4;
			double cx=rr+ox;
			double cy=rr+oy;

			//角度
			double angle=0;

			double dx=Math.Abs(x-cx);
			double dy=Math.Abs(y-cy);
			double m=Math.Sqrt(dx*dx+dy*dy);
			// Each quadrant uses the arctangent of the ratio that gives the angle from the nearest
			// axis, adding 0, 90, 180 or 270; points on an axis get exact values.
			if(x>cx){
				if (y<cy){
					angle=Math.Atan(dx/dy)*180/Math.PI;
				}else if(y>cy) {
					angle=Math.Atan(dy/dx)*180/Math.PI+90;
				}else{
					angle=90;
				}
			}else if(x<cx){
				if (y<cy){
					angle=Math.Atan(dy/dx)*180/Math.PI+270;
				}else if(y>cy) {
					angle=Math.Atan(dx/dy)*180/Math.PI+180;
				}else{
					angle=270;
				}
			}else{
				if (y<cy){
					angle=0;
				}else if(y>cy) {
					angle=180;
				}else{
					// A click exactly on the centre has no direction, so the current level is
					// kept.
					return mLevel;
				}
			}
			if(angle<0){
				angle=0;
			}

			// With mAngle 270, a pointer at the top (0) becomes 135, halfway through the sweep.
			angle=(angle+mAngle/2)%360;

			// In the gap, points past its middle (mAngle+180-mAngle/2) snap to Minimum, the rest
			// to Maximum.
			if(angle>mAngle){
				if(angle>mAngle+(180-mAngle/2))
					return mMinimum;
				else
					return mMaximum;
			}

			//分解能
			int interval=Range/mIntervals;
			if(interval<1)interval=1;

			//ミニマムから角度を計算
			double a=0;
			int i=0;
			// Returns the first stepped level whose angle exceeds the pointer angle; for range
			// 0..100, Intervals 360 (step 1) and Angle 270, 135 degrees gives 50 at exactly 135,
			// which does not pass, so 51 is returned. If no step passes, i ends at or past
			// Maximum, and the Level setter clamps it.
			for(i=mMinimum;i<mMaximum;i+=interval){
				a=(double)mAngle/(double)(mMaximum-mMinimum)*(i-mMinimum);
				if(a>angle)break;
			}

			return i;
		}

		protected virtual void OnChanged(EventArgs e) {
			if(Changed!=null)Changed(this,e);
		}

		/// <summary>
		/// Hides Control.Text with the level formatted by TextFormat; for example "{0} %" gives "50
		/// %", and an empty format gives just the number.
		/// </summary>
		public new string Text {
			get{
				try{
					if(mTextFormat!="")
						return string.Format(mTextFormat,Level);
					else
						return Level+"";
				}catch(FormatException ex){
					Debug.WriteLine("Invalid text format in "+Name+" \""+mTextFormat+"\"");
					Debug.WriteLine(ex);
					return Level+"";
				}
			}
		}

		public string TextFormat {
			get{
				return mTextFormat;
			}
			set{
				mTextFormat=value;
				Invalidate();
			}
		}

		public BorderStyle BorderStyle {
			get{
				return mBorderStyle;
			}
			set{
				mBorderStyle=value;
				Invalidate();
			}
		}

		public Color DialColor {
			get{
				return mDialColor;
			}
			set{
				mDialColor=value;
				Invalidate();
			}
		}

		public Color NeedleColor {
			get{
				return mNeedleColor;
			}
			set{
				mNeedleColor=value;
				Invalidate();
			}
		}

		/// <summary>
		/// Width of the bevel pens in pixels, kept in 1..10; it also pushes the indicator ring
		/// outward.
		/// </summary>
		public int DialHeight {
			get{
				return mDialHeight;
			}
			set{
				if(value<1)value=1;
				if(value>10)value=10;
				mDialHeight=value;
				Invalidate();
			}
		}

		public int NeedleWidth {
			get{
				return mNeedleWidth;
			}
			set{
				if(value<1)value=1;
				if(value>10)value=10;
				mNeedleWidth=value;
				Invalidate();
			}
		}

		public TextAlign TextAlign {
			get{
				return mTextAlign;
			}
			set{
				mTextAlign=value;
				Invalidate();
			}
		}

		public bool RangeIndicator {
			get{
				return mRangeIndicator;
			}
			set{
				mRangeIndicator=value;
				Invalidate();
			}
		}

		public int RangeIndicatorWidth {
			get{
				return mRangeIndicatorWidth;
			}
			set{
				if(value<1)value=1;
				if(value>10)value=10;
				mRangeIndicatorWidth=value;
				Invalidate();
			}
		}
		/// <summary>
		/// Percentage of the radius the needle covers, measured inward from the rim; 100 reaches
		/// the centre.
		/// </summary>
		public int NeedleLength {
			get{
				return mNeedleLength;
			}
			set{
				if(value<1)value=1;
				if(value>100)value=100;
				mNeedleLength=value;
				Invalidate();
			}
		}
		
		public Color RangeIndicatorColor {
			get {
				return mRangeIndicatorColor;
			}
			set {
				mRangeIndicatorColor=value;
				Invalidate();
			}
		}

		public Color RangeOutIndicatorColor {
			get {
				return mRangeOutIndicatorColor;
			}
			set {
				mRangeOutIndicatorColor=value;
				Invalidate();
			}
		}

	}
}
