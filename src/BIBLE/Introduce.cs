/*
 * Shows a fixed-size window that displays a static HTML introduction to the Bible versions the
 * program contains, inside an embedded browser. The constructor builds the controls through
 * InitializeComponent, which also attaches Introduce_Load to the form's Load event. When the form
 * first loads, that handler turns off the browser's context menu and keyboard shortcuts and then
 * hands it the whole page as one HTML string. Dispose releases the designer component container
 * along with the form.
 */
using System;
using System.Windows.Forms;

namespace bible
{
    /// <summary>
    /// 介绍窗口
    /// </summary>
    public class Introduce : System.Windows.Forms.Form
    {
        /// <summary>
        /// Container for designer-managed components; Dispose releases it only when it is non-null.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Browser that shows the introduction page; it is created and docked to fill the client
        /// area in InitializeComponent, and Introduce_Load relies on it already existing.
        /// </summary>
        private System.Windows.Forms.WebBrowser webBrowser1;
        /// <summary>
        /// 构造方法
        /// </summary>
        public Introduce()
        {
            // Creates webBrowser1 and subscribes Introduce_Load to Load, so the page is only
            // filled in once the form is shown for the first time.
            InitializeComponent();
        }

        /// <summary>
        /// Runs once, just before the form is first displayed; it only configures the browser and
        /// loads fixed content, so it neither reads nor changes any other state.
        /// </summary>
        private void Introduce_Load(object sender, System.EventArgs e)
        {
            // Turns off the browser's right-click menu, so the page offers no browser commands
            // through the mouse.
            webBrowser1.IsWebBrowserContextMenuEnabled = false;
            // Also turns off the browser's keyboard shortcuts, so the page offers no browser
            // commands from the keyboard either.
            webBrowser1.WebBrowserShortcutsEnabled = false;
            
            
            // The page is a heading, a green banner, a container of ten version cards and a
            // closing green banner with a usage note. Each card is a fixed-height outer div
            // holding a bordered text box, a title tab pulled up over it by a negative margin-top,
            // and a zero-size bordered div drawn as a small triangle. The container's 1750px
            // height equals the ten card heights (210+110+210+160+140+210+180+200+130+200), so
            // resizing or adding a card needs that value changed too.
            string HtmlString = "<!DOCTYPE html>"+
"<html>"+
	"<head>"+
		"<meta charset='utf-8'>"+
		"<title></title>"+
		"	"+
	"</head>"+
	"<body>"+
		"<h2 style='display: block;width: 700px;text-align: center;height: 50px;margin-top: 20px;margin-left: 10px;font-size: 22px;line-height: 1.4;font-weight:400;margin-bottom: 14px;'>多版本圣经对照软件（PC版）介绍</h2>"+
		"<div id='' style='background-color:#418E3A;box-sizing:border-box;display: block;margin-left: 20px;padding: 1px 20px;width: 670px;border-radius: 20px;'>"+
"			<p style='color: rgb(255, 255, 255);line-height: 30px;box-sizing: border-box;transform: rotate(0deg);'>"+
				"<span style='font-size: 17px;color: rgb(255, 255, 255);'>这是一款多版本圣经对照软件（PC版），其主要作用是供对比不同的中文版本的翻译，也可用于简单的查考。软件包含以下圣经版本：</span>"+
			"</p>"+
			""+
			"</div>"+
"	<div id='all' style='display:block;background-color:#FCFDF5;padding:20px;width:710px;height: 1750px;'>	"+
		""+
		"<!-- 第一个版本 -->"+
				"<div style='display:block;height:210px;width:700px;'>"+
					"<!-- 这是内容 -->"+
					"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:160px;width:687px;margin-left:10px;margin-top:25px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
						"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
							"《圣经和合本》于1919年问世，成为华人教会与信徒多年来喜爱的“标准译本”，也是在信徒和教会当中流传最广、影响最深远的中文圣经。<span style='background-color: rgb(252, 253, 245);'>《雅伟版和合本》</span>是以更符合希伯来文译音的神的名字“雅伟”（Yahweh）来取代“耶和华”，好让读者能更准确地呼求神的名字。《 雅伟版和合本》也附加了原文编号，供用户按原文搜索经文。"+
						"</p>"+
					"</div>"+
					"<!-- 这是标题 -->"+
					"<div id='bbb' style='background-color: rgb(254, 114, 87);height:40px;width:200px;margin-top:-190px;border-radius: 0 15px 15px 0;'>"+
						"<p style='color:rgb(255,255,255);font-size:20px;height:40px;line-height:40px;margin-left:20px;'><strong>《雅伟版和合本》</strong></p>"+
					"</div>"+
					"<!-- 这是三角阴影 -->"+
					"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
				"</div>"+
		""+
		"<!-- 第二个版本 -->"+
				"<div style='display:block;height:110px;width:700px;'>"+
					"<!-- 这是内容 -->"+
					"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:60px;width:687px;margin-left:10px;margin-top:25px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
						"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
							"2010年出版。主要是修订《和合本》的一些不合时代的用词以及翻译上的瑕疵。	"+
						"</p>"+
					"</div>"+
					"<!-- 这是标题 -->"+
					"<div id='bbb' style='background-color: rgb(254, 114, 87);height:40px;width:200px;margin-top:-90px;border-radius: 0 15px 15px 0;'>"+
						"<p style='color:rgb(255,255,255);font-size:20px;height:40px;line-height:40px;margin-left:20px;'><strong>《和合本修订版》</strong></p>"+
					"</div>"+
					"<!-- 这是三角阴影 -->"+
					"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
				"</div>"+
				""+
				"<!-- 第三个版本 -->"+
		"<div style='display:block;height:210px;width:700px;'>"+
			"<!-- 这是内容 -->"+
			"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:160px;width:687px;margin-left:10px;margin-top:25px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
				"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
					"随着福音在中华的扎根，中国语文也发生了不少演变。考古学上的发现使圣经学者对圣经原文有了更深刻地认识，科学化的版本校勘学也提供了许多以往无法得到的资料。这样的时代背景，促使华人教会的领袖和学者联合起来，成立了中文圣经新译会，根据原文版本，以现代中文重译圣经。新译本新约在1976年面世，旧约于1992年完成。"+
				"</p>"+
			"</div>"+
			"<!-- 这是标题 -->"+
			"<div id='bbb' style='background-color: rgb(254, 114, 87);height:40px;width:180px;margin-top:-190px;border-radius: 0 15px 15px 0;'>"+
				"<p style='color:rgb(255,255,255);font-size:20px;height:40px;line-height:40px;margin-left:20px;'><strong>《圣经新译本》</strong></p>"+
			"</div>"+
			"<!-- 这是三角阴影 -->"+
			"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
		"</div>"+
		""+
		""+
		"<!-- 第四个版本 -->"+
		"<div style='display:block;height:160px;width:700px;'>"+
			"<!-- 这是内容 -->"+
			"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:90px;width:687px;margin-left:10px;margin-top:45px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
				"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
						"这是亚洲圣经协会与Holman Bible Outreach International一起合作翻译的中文圣经译本。目标是为世界各地讲中文的群体，提供一本用当代中文表达、准确易读的圣经译本。"+
				"</p>"+
			"</div>"+
			"<!-- 这是标题 -->"+
			"<div id='bbb' style='background-color: rgb(254, 114, 87);height:60px;width:240px;margin-top:-140px;border-radius: 0 15px 15px 0;'>"+
				"<p style='color:rgb(255,255,255);font-size:20px;height:30px;line-height:30px;margin: 0 0 0 20px;'><strong>《中文标准译本圣经》</strong></p>"+
				"<p style='color:rgb(255,255,255);font-size:20px;height:30px;line-height:30px;margin: -5px 0 0 30px;'><strong>(新约)</strong></p>"+
			"</div>"+
			"<!-- 这是三角阴影 -->"+
			"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
		"</div>"+
		""+
		""+
		"<!-- 第五个版本 -->"+
		"<div style='display:block;height:140px;width:700px;'>"+
			"<!-- 这是内容 -->"+
			"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:90px;width:687px;margin-left:10px;margin-top:25px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
				"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
					"这本译本是翻译自2009年出版的《新英语译本圣经》（New English Translation Bible）。中文版是德仁文化文流中心从2004-2009年翻译而成。"+
				"</p>"+
			"</div>"+
			"<!-- 这是标题 -->"+
			"<div id='bbb' style='background-color: rgb(254, 114, 87);height:40px;width:220px;margin-top:-120px;border-radius: 0 15px 15px 0;'>"+
				"<p style='color:rgb(255,255,255);font-size:20px;height:40px;line-height:40px;margin-left:20px;'><strong>《NET圣经中译本》</strong></p>"+
			"</div>"+
			"<!-- 这是三角阴影 -->"+
			"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
		"</div>"+

	
	
	"<!-- 第六个版本 -->"+
		"<div style='display:block;height:210px;width:700px;'>"+
			"<!-- 这是内容 -->"+
			"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:160px;width:687px;margin-left:10px;margin-top:25px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
				"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
					"1946年，燕京大学宗教学院出版了吕振中的《新译新约全书》。本书以英国牛津大学苏德尔所编的希腊译本为根据，用直译的方法，尽量表达原文的意思和原文之结构。吕氏于1952年修订新约译本，并于1970年出版新旧约圣经全书。这个译本忠实地按照希腊文和希伯来文圣经直译。但也正因为是直译，这个译本显得生硬，缺乏文采，甚至拗口。"+
				"</p>"+
			"</div>"+
			"<!-- 这是标题 -->"+
			"<div id='bbb' style='background-color: rgb(254, 114, 87);height:40px;width:180px;margin-top:-190px;border-radius: 0 15px 15px 0;'>"+
				"<p style='color:rgb(255,255,255);font-size:20px;height:40px;line-height:40px;margin-left:20px;'>"+
					"<strong>《吕振中译本》</strong></p>"+
			"</div>"+
			"<!-- 这是三角阴影 -->"+
			"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
		"</div>"+
	
	"<!-- 第七个版本 -->"+
		"<div style='display:block;height:180px;width:700px;'>"+
			"<!-- 这是内容 -->"+
			"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:130px;width:687px;margin-left:10px;margin-top:25px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
				"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
					"这是1979年出版的中文圣经译本（1997年出版《现代中文译本修订版》）。出版此译本是为要改善《圣经和合本》暗晦难明的字句，好迎合现代中文，以及参考考古学发现许多较接近使徒时代的原文圣经抄本，作为译本的依据，更有效地阐明真理。"+
				"</p>"+
			"</div>"+
			"<!-- 这是标题 -->"+
			"<div id='bbb' style='background-color: rgb(254, 114, 87);height:40px;width:200px;margin-top:-160px;border-radius: 0 15px 15px 0;'>"+
				"<p style='color:rgb(255,255,255);font-size:20px;height:40px;line-height:40px;margin-left:20px;'>"+
					"<strong>《现代中文译本》</strong></p>"+
			"</div>"+
			"<!-- 这是三角阴影 -->"+
			"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
		"</div>"+
	
	"<!-- 第八个版本 -->"+
	"<div style='display:block;height:200px;width:700px;'>"+
		"<!-- 这是内容 -->"+
		"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:130px;width:687px;margin-left:10px;margin-top:45px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
			"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
					"这是Christian Community Bible的中文译本，是天主教教徒使用的圣经版本之一，但它不是天主教的标准版圣经（相对《思高本》而言）。其翻译工作始于1991年，七年后完成。2008年出版了第五版。"+
			"</p>"+
		"</div>"+
		"<!-- 这是标题 -->"+
		"<div id='bbb' style='background-color: rgb(254, 114, 87);height:60px;width:212px;margin-top:-180px;border-radius: 0 15px 15px 0;'>"+
			"<p style='color:rgb(255,255,255);font-size:20px;height:30px;line-height:30px;margin: 0 0 0 20px;'><strong>《牧灵圣经》</strong></p>"+
			"<p style='color:rgb(255,255,255);font-size:20px;height:30px;line-height:30px;margin: -5px 0 0 20px;'><strong>（此译本包含次经）</strong></p>"+
		"</div>"+
		"<!-- 这是三角阴影 -->"+
		"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
	"</div>"+
	
	"<!-- 第九个版本 -->"+
	"<div style='display:block;height:130px;width:700px;'>"+
		"<!-- 这是内容 -->"+
		"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:60px;width:687px;margin-left:10px;margin-top:45px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
			"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
					"这是希伯来圣经的希腊文译本的英译本。"+
			"</p>"+
		"</div>"+
		"<!-- 这是标题 -->"+
		"<div id='bbb' style='background-color: rgb(254, 114, 87);height:60px;width:230px;margin-top:-110px;border-radius: 0 15px 15px 0;'>"+
			"<p style='color:rgb(255,255,255);font-size:20px;height:30px;line-height:30px;margin: 0 0 0 20px;'><strong>《七十士英译本圣经》</strong></p>"+
			"<p style='color:rgb(255,255,255);font-size:20px;height:30px;line-height:30px;margin: -5px 0 0 20px;'><strong>（此译本包含次经）</strong></p>"+
		"</div>"+
		"<!-- 这是三角阴影 -->"+
		"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
	"</div>"+
	
	
	"<!-- 第十个版本 -->"+
		"<div style='display:block;height:200px;width:700px;'>"+
			"<!-- 这是内容 -->"+
			"<div style='display:block;border:2px solid;border-color: rgb(119, 186, 57);height:160px;width:687px;margin-left:10px;margin-top:25px;box-shadow: rgba(0, 0, 0, 0.2) 4px 4px 3px;'>"+
				"<p style='font-size: 17px;line-height: 2em;padding:13px 10px'>"+
					"MRP是给信耶稣的犹太人的英文圣经版本。MRP采用了传统犹太人的译音名字(如:“耶稣”的音译是Y'shuwa)和称呼(如:“神”的希伯来文音译是elohim；“门徒”是talmidim；“基督/弥赛亚”是Moshiach等等)。MRP也跟随了犹太人不敢提说神的名字的传统，它以“YY ”取代了神的名字Yahweh。"+
				"</p>"+
			"</div>"+
			"<!-- 这是标题 -->"+
			"<div id='bbb' style='background-color: rgb(254, 114, 87);height:40px;width:230px;margin-top:-190px;border-radius: 0 15px 15px 0;'>"+
				"<p style='color:rgb(255,255,255);font-size:20px;height:40px;line-height:40px;margin-left:20px;'>"+
					"<strong>MRP(英文弥赛亚版)</strong></p>"+
			"</div>"+
			"<!-- 这是三角阴影 -->"+
			"<div id='box' style='display:block;height:0px;width:0px;border:5px red solid;border-color:brown brown white white'></div>"+
		"</div>"+
		
		
		
		
		
		"</div>"+
		
		"<div id='' style='background-color:#418E3A;box-sizing:border-box;display: block;margin-left: 20px;padding: 1px 20px;width: 670px;border-radius: 20px;-moz-border-radius: 20px; -webkit-border-radius: 20px; '>"+
		
		
"			<p style='color: rgb(255, 255, 255);line-height: 30px;box-sizing: border-box;transform: rotate(0deg);'>"+
				"<span style='font-size: 17px;color: rgb(255, 255, 255);'>"+
						"绿色版为免安装版，在电脑上解压之后即可打开Bible.exe使用。由于本软件需要对 data文件夹进行读写操作，而有些电脑系统禁止读写C盘文件，因此不要将本软件放在C盘，以免出现报错的情况。您也可以解压到优盘，直接从优盘运行本软件。"+
				"</span>"+
			"</p>"+
			
		
		
		
		"</div>"+
		"<h2></h2>"+
	"</body>"+
"</html>";
            // DocumentText loads the string straight in as the page, with no navigation to a file
            // or address. Each title tab's negative margin matches its text box's top margin plus
            // its height plus 2×2px of border; for the first card that is 25+160+4=189 against
            // -190, which lifts the tab over the box's top edge. A box that changes height
            // therefore needs its tab margin changed as well. The closing note advises keeping the
            // program off drive C, the same case Program.Main treats by asking for elevation.
            webBrowser1.DocumentText = HtmlString;
        }

        /// <summary>
        /// Standard designer dispose pattern: managed components are released only on an explicit
        /// Dispose, not during finalization.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // True when called through Dispose() rather than from a finalizer, which is the only
            // case in which other managed objects may still be touched.
            if (disposing)
            {
                // Guards against a container that was never created.
                if (components != null)
                {
                    // Disposes every component that was registered in the container.
                    components.Dispose();
                }
            }
            // Always called last, so the form and its child controls, including webBrowser1, are
            // released after the container.
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout code. The browser is docked to fill the client area of 779×615, the
        /// window is centred on screen and has no maximize or minimize box, and its icon is read
        /// from the form's resources under "$this.Icon". SuspendLayout and ResumeLayout(false)
        /// group these changes into a single layout pass. The Load subscription at the end is what
        /// makes Introduce_Load run.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Introduce));
            this.webBrowser1 = new System.Windows.Forms.WebBrowser();
            this.SuspendLayout();
            // 
            // webBrowser1
            // 
            this.webBrowser1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.webBrowser1.Location = new System.Drawing.Point(0, 0);
            this.webBrowser1.MinimumSize = new System.Drawing.Size(20, 20);
            this.webBrowser1.Name = "webBrowser1";
            this.webBrowser1.Size = new System.Drawing.Size(779, 615);
            this.webBrowser1.TabIndex = 1;
            // 
            // Introduce
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(779, 615);
            this.Controls.Add(this.webBrowser1);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Introduce";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "各版本简介";
            this.Load += new System.EventHandler(this.Introduce_Load);
            this.ResumeLayout(false);

        }
    }
}
