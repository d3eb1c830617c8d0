Option Strict Off
Option Explicit On

Imports System.Net

''' <summary>
''' Turns plain source text into HTML fragments. HtmlCode colours known keywords and ';' comments
''' line by line. HtmlFormat either encodes ordinary text or builds one link per line. HtmlHeader
''' wraps either result in a page whose .k and .c style classes match the classes the colouring
''' writes. InitKeyWord fills the separator array and the keyword table, and HtmlCode calls it at
''' its start, so arrKeyWord stays Nothing until HtmlCode has run once.
''' </summary>
Public Class clsIDEFormat
    ''' <summary>
    ''' Five separator characters, indices 0 to 4, that getHtml treats like spaces when it cuts a
    ''' line into words. Each one is still copied to the output as itself; only the word boundaries
    ''' change. The comma must stay in this set, because GetKeyword relies on no word ever
    ''' containing a comma.
    ''' </summary>
    Dim arrSChar(4) As String
    ''' <summary>
    ''' Despite the name, this is one String, not an array. It holds every keyword joined by commas,
    ''' with a comma at both ends, and GetKeyword finds a word by searching for it wrapped in
    ''' commas. Being Public, it reads as Nothing until InitKeyWord has run through HtmlCode.
    ''' </summary>
    Public arrKeyWord As String

    ''' <summary>
    ''' Fills arrSChar and rebuilds arrKeyWord from scratch. It assigns rather than appends, so
    ''' calling it on every HtmlCode call produces the same table each time.
    ''' </summary>
    Private Sub InitKeyWord()

        ' The order of this array does not matter, because getHtml replaces each character on its
        ' own before splitting.
        arrSChar(0) = "("
        arrSChar(1) = "="
        arrSChar(2) = ")"
        arrSChar(3) = ","
        arrSChar(4) = "."

        'Key.k
        Dim sKey, sKey2, sKey3, sKey4, sKey5, sKey6, sKey7, sKey8, sKey9, sKey10, sKey11, sKey12, sKey13, sKey14, sKey15, sKey16, sKey17, sKey18, sKey19, sKey20, sKey21, sKey22, sKey23 As String

        ' The keyword list is spread over 23 literals only to keep each line manageable. Entries
        ' are lowercase, separated by commas, with no spaces. They may contain characters such as
        ' '-', ':', '*' or '>', because only the space and the five arrSChar characters break a
        ' word. GetKeyword only ever sees words of two or more characters that contain none of
        ' those five, so only entries of that form can take effect.
        sKey = "*,*error*,*vlisp-new-full-init*,+,-,/,/=,1+,1-,:constants-prefix,:false,:methods-prefix,:prog-id,:properties-prefix,:tlb-filename,:true,:vlax-false,:vlax-null,:vlax-true,<,<=,=,>,>=,abs,acad_colordlg,acad_strlsort,action_tile,add_list,ads,alert,alloc,and,angle,angtof,angtos,append,apply,arx,arxload,arxunload,ascii,assoc,atan,atof,atoi,atom,atoms-family,bhatch,bherrs,boole,boundp,bpoly,c:psdrag,c:psfill,c:psin,c:vlide,caaaar,caaadr,caaar,caadar,caaddr,caadr,caar,cadaar,cadadr,cadar,caddar,cadddr,caddr,cadr,car,cdaaar,cdaadr,cdaar,cdadar,cdaddr,cdadr,cdar,cddaar,cddadr,cddar,cdddar,cddddr,cdddr,cddr,cdr,chr,client_data_tile,close,command,cond,cons,cos,cvunit,defun,defun-q,defun-q-list-ref,defun-q-list-set"
        sKey2 = "dictadd,dictnext,dictremove,dictrename,dictsearch,dimx_tile,dimy_tile,distance,distof,done_dialog,end_image,end_list,entdel,entget,entlast,entmake,entmakex,entmod,entnext,entsel,entupd,eq,equal,eval,exit,exp,expand,expt,fill_image,findfile,fix,float,fnsplitl,foreach,function,gc,gcd,getangle,getcfg,getcname,getcorner,getdist,getenv,getfiled,getint,getkword,getorient,getpoint,getreal,getstring,geturl,getvar,get_attr,get_tile,graphscr,grclear,grdraw,grread,grtext,grvecs,handent,help,if,initdia,initget,inters,ismnugrploaded,itoa,lambda,last,layoutlist,length,list,listp,load,load_dialog,log,logand,logior,lsh,mapcar,max,mem,member,menucmd,menugroup,min,minusp,mode_tile,mtedit,mtprop,namedobjdict,nentsel,nentselp,new_dialog,not,nth,null,numberp,open"
        ' 'setq' also appears again at the end of the next chunk. Duplicates are harmless, since
        ' the lookup only needs one hit.
        sKey3 = "or,osnap,pause,pi,polar,pragma,prin1,princ,print,progn,prompt,quit,quote,read,read-char,read-line,redraw,regapp,rem,repeat,report,reverse,rtos,set,setcfg,setenv,setfunhelp,setq,seturl,setvar,setview,set_tile,sin,slide_image,snvalid,sqrt,ssadd,ssdel,ssget,ssgetfirst,sslength,ssmemb,ssname,ssnamex,sssetfirst,startapp,start_dialog,start_image,start_list,strcase,strcat,strlen,subst,substr,t,tablet,tblnext,tblobjname,tblsearch,term_dialog,terpri,textbox,textpage,textscr,trace,trans,type,unload_dialog,untrace,vector_image,ver,vl-acad-defun,vl-acad-undefun,vl-arx-import,vl-bb-ref,vl-bb-set,vl-bt,vl-bt-off,vl-bt-on,vl-cmdf,vl-consp,vl-directory-files,vl-doc-export,vl-doc-import,vl-doc-ref,vl-doc-set,vl-every,vl-exit-with-error,vl-exit-with-value,vl-file-copy,vl-file-delete,vl-file-directory-p,vl-file-rename,vl-file-size,vl-file-systime,vl-filename-base,vl-filename-directory,vl-filename-extension,vl-filename-mktemp,vl-get-resource"
        sKey4 = "vl-infp,vl-init,vl-list*,vl-list->string,vl-list-exported-functions,vl-list-length,vl-list-loaded-vlx,vl-load-all,vl-load-com,vl-load-reactors,vl-member-if,vl-member-if-not,vl-mkdir,vl-nanp,vl-position,vl-prin1-to-string,vl-princ-to-string,vl-propagate,vl-registry-delete,vl-registry-descendents,vl-registry-read,vl-registry-write,vl-remove,vl-remove-if,vl-remove-if-not,vl-some,vl-sort,vl-sort-i,vl-string->list,vl-string-elt,vl-string-left-trim,vl-string-mismatch,vl-string-position,vl-string-right-trim,vl-string-search,vl-string-subst,vl-string-translate,vl-string-trim,vl-symbol-name,vl-symbol-value,vl-symbolp,vl-unload-vlx,vl-vbaload,vl-vbarun,vlarts-init,vlax-for,vlisp-dclres-list,vlisp-dclres-load-dialog,vlisp-export-symbol,vlisp-fasres-list,vlisp-fasres-load,vlisp-import-exsubrs,vlisp-import-symbol,vlisp-inires-list,vlx-loaded-p,vmon,vports,wcmatch,while,write-char,write-line,xdroom,xdsize,xstrcase,zerop,_ver,_vl-fast-mode,_vl-times,_vlisp-version,~,setq"

        ' The remaining chunks continue the same list. All entries land in one table and get the
        ' same .k class, so the grouping across chunks carries no meaning at run time.
        sKey5 = ":vlr-,:vlr-abortattach,:vlr-abortdeepclone,:vlr-abortdxfin,:vlr-abortdxfout,:vlr-abortinsert,:vlr-abortrestore,:vlr-abortwblock,:vlr-acdb-reactor,:vlr-beginattach,:vlr-beginclose,:vlr-begindeepclone,:vlr-begindeepclonexlation,:vlr-begindoubleclick,:vlr-begindwgopen,:vlr-begindxfin,:vlr-begindxfout,:vlr-begininsert,:vlr-begininsertm,:vlr-beginrestore,:vlr-beginrightclick,:vlr-beginsave,:vlr-beginwblock,:vlr-beginwblockid,:vlr-beginwblockobjects,:vlr-beginwblockpt"
        sKey6 = ":vlr-cancelled,:vlr-comandeered,:vlr-command-reactor,:vlr-commandcancelled,:vlr-commandended,:vlr-commandfailed,:vlr-commandwillstart,:vlr-copied,:vlr-databaseconstructed,:vlr-databasetobedestroyed,:vlr-deepclone-reactor,:vlr-docframemovedorresized,:vlr-docmanager-reactor,:vlr-documentbecamecurrent,:vlr-documentcreated,:vlr-documentlockmodechanged,:vlr-documentlockmodechangevetoed,:vlr-documentlockmodewillchange,:vlr-documenttobeactivated,:vlr-documenttobedeactivated,:vlr-documenttobedestroyed,:vlr-dwg-reactor,:vlr-dwgfileopened,:vlr-dxf-reactor,:vlr-dxfincomplete,:vlr-dxfoutcomplete,:vlr-editor-reactor,:vlr-endattach,:vlr-enddeepclone,:vlr-enddwgopen,:vlr-endinsert,:vlr-endrestore,:vlr-endwblock,:vlr-erased,:vlr-goodbye,:vlr-insert-reactor,:vlr-layoutswitched,:vlr-linker-reactor,:vlr-lisp-reactor,:vlr-lispcancelled,:vlr-lispended,:vlr-lispwillstart,:vlr-mainframemovedorresized,:vlr-miscellaneous-reactor,:vlr-modified,:vlr-modifiedxdata,:vlr-modifyundone,:vlr-mouse-reactor,:vlr-object-reactor,:vlr-objectappended,:vlr-objectclosed,:vlr-objecterased,:vlr-objectmodified,:vlr-objectopenedformodify,:vlr-objectreappended,:vlr-objectunappended,:vlr-objectunerased,:vlr-openedformodify,:vlr-otherattach,:vlr-otherinsert,:vlr-otherwblock,:vlr-pickfirstmodified,:vlr-reappended,:vlr-redirected,:vlr-rxapploaded,:vlr-rxappunloaded,:vlr-savecomplete,:vlr-subobjmodified,:vlr-sysvar-reactor,:vlr-sysvarchanged,:vlr-sysvarwillchange,:vlr-toolbar-reactor,:vlr-toolbarbitmapsizechanged,:vlr-toolbarbitmapsizewillchange,:vlr-unappended,:vlr-undo-reactor,:vlr-undosubcommandauto,:vlr-undosubcommandback,:vlr-undosubcommandbegin,:vlr-undosubcommandcontrol,:vlr-undosubcommandend,:vlr-undosubcommandmark,:vlr-undosubcommandnumber,:vlr-unerased,:vlr-unknowncommand,:vlr-wblock-reactor,:vlr-wblocknotice,:vlr-window-reactor,:vlr-xref-reactor,:vlr-xrefsubcommandattachitem,:vlr-xrefsubcommandbinditem,:vlr-xrefsubcommanddetachitem,:vlr-xrefsubcommandoverlayitem,:vlr-xrefsubcommandpathitem,:vlr-xrefsubcommandreloaditem,:vlr-xrefsubcommandunloaditem,ac0degrees,ac100_1,ac10_1,ac180degrees"
        sKey7 = "ac1ft_1ft,ac1in_1ft,ac1_1,ac1_10,ac1_100,ac1_128in_1ft,ac1_16,ac1_16in_1ft,ac1_2,ac1_20,ac1_2in_1ft,ac1_30,ac1_32in_1ft,ac1_4,ac1_40,ac1_4in_1ft,ac1_50,ac1_64in_1ft,ac1_8,ac1_8in_1ft,ac270degrees,ac2_1,ac3dface,ac3dpolyline,ac3dsolid,ac3in_1ft,ac3_16in_1ft,ac3_32in_1ft,ac3_4in_1ft,ac3_8in_1ft,ac4_1,ac6in_1ft,ac8_1,ac90degrees,acabove,acactiveviewport,acalignmentaligned,acalignmentbottomcenter,acalignmentbottomleft,acalignmentbottomright,acalignmentcenter,acalignmentfit,acalignmentleft,acalignmentmiddle,acalignmentmiddlecenter,acalignmentmiddleleft,acalignmentmiddleright,acalignmentright,acalignmenttopcenter,acalignmenttopleft,acalignmenttopright,acalignpntacquisitionautomatic,acalignpntacquisitionshifttoacquire,acallviewports,acarc,acarchitectural,acarrowarchtick,acarrowboxblank,acarrowboxfilled,acarrowclosed,acarrowclosedblank,acarrowdatumblank,acarrowdatumfilled,acarrowdefault,acarrowdot,acarrowdotblank,acarrowdotsmall,acarrowintegral,acarrownone,acarrowoblique,acarrowopen,acarrowopen30,acarrowopen90,acarroworigin,acarroworigin2,acarrowsmall,acarrowsonly,acarrowuserdefined,acattachmentpointbottomcenter,acattachmentpointbottomleft,acattachmentpointbottomright,acattachmentpointmiddlecenter,acattachmentpointmiddleleft,acattachmentpointmiddleright,acattachmentpointtopcenter,acattachmentpointtopleft,acattachmentpointtopright,acattribute,acattributemodeconstant,acattributemodeinvisible,acattributemodepreset,acattributemodeverify,acattributereference,acbasemenugroup,acbestfit,acbeziersurfacemesh,acblockreference,acblue,acbottomtotop,acbyblock"
        sKey8 = "acbylayer,acbystyle,accenterline,accentermark,accenternone,accircle,accubicspline3dpoly,accubicsplinepoly,accubicsurfacemesh,accyan,acdecimal,acdefaultunits,acdegreeminuteseconds,acdegrees,acdemandloadcmdinvoke,acdemandloaddisabled,acdemandloadenabled,acdemandloadenabledwithcopy,acdemandloadonobjectdetect,acdemanloaddisable,acdiagonal,acdim3pointangular,acdimaligned,acdimangular,acdimarchitectural,acdimarchitecturalstacked,acdimdecimal,acdimdiametric,acdimengineering,acdimfractional,acdimfractionalstacked,acdimlarchitectural,acdimldecimal,acdimlengineering,acdimlfractional,acdimlinewithtext,acdimlscientific,acdimlwindowsdesktop,acdimordinate,acdimprecisioneight,acdimprecisionfive,acdimprecisionfour,acdimprecisionone,acdimprecisionseven,acdimprecisionsix,acdimprecisionthree,acdimprecisiontwo,acdimprecisionzero,acdimradial,acdimrotated,acdimscientific,acdimwindowsdesktop,acdisplay,acdisplaydcs,acdragdisplayautomatically,acdragdisplayonrequest,acdragdonotdisplay,acellipse,acengineering,acenglish,acextendboth,acextendnone,acextendotherentity,acextendthisentity,acextents,acexternalreference,acfalse,acfirstextensionline,acfitcurvepoly,acfontbold,acfontbolditalic,acfontitalic,acfontregular,acfractional,acfullpreview,acgrads,acgreen,acgroup,achatch,achatchlooptypedefault,achatchlooptypederived,achatchlooptypeexternal,achatchlooptypepolyline,achatchlooptypetextbox,achatchpatterntypecustomdefined,achatchpatterntypepredefined,achatchpatterntypeuserdefined,achatchstyleignore,achatchstylenormal,achatchstyleouter,achorizontal,achorizontalalignmentaligned,achorizontalalignmentcenter,achorizontalalignmentfit,achorizontalalignmentleft,achorizontalalignmentmiddle,achorizontalalignmentright,achorzcentered,acinches,acinsertunitsangstroms"
        sKey9 = "acinsertunitsastronomicalunits,acinsertunitsautoassign,acinsertunitscentimeters,acinsertunitsdecameters,acinsertunitsdecimeters,acinsertunitsfeet,acinsertunitsgigameters,acinsertunitshectometers,acinsertunitsinches,acinsertunitskilometers,acinsertunitslightyears,acinsertunitsmeters,acinsertunitsmicroinches,acinsertunitsmicrons,acinsertunitsmiles,acinsertunitsmillimeters,acinsertunitsmils,acinsertunitsnanometers,acinsertunitsparsecs,acinsertunitsprompt,acinsertunitsunitless,acinsertunitsyards,acintersection,acjis,ackeyboardentry,ackeyboardentryexceptscripts,ackeyboardrunningobjsnap,aclayout,acleader,aclefttoright,aclimits,acline,aclinenoarrow,aclinespacingstyleatleast,aclinespacingstyleexactly,aclinewitharrow,aclnwt000,aclnwt005,aclnwt009,aclnwt013,aclnwt015,aclnwt018,aclnwt020,aclnwt025,aclnwt030,aclnwt035,aclnwt040,aclnwt050,aclnwt053,aclnwt060,aclnwt070,aclnwt080,aclnwt090,aclnwt100,aclnwt106,aclnwt120,aclnwt140,aclnwt158,aclnwt200,aclnwt211,aclnwtbyblock,aclnwtbylayer,aclnwtbylwdefault,acmagenta,acmax,acmenufilecompiled,acmenufilesource,acmenuitem,acmenuseparator,acmenusubmenu,acmetric,acmillimeters,acmin,acminsertblock,acmline,acmodelspace,acmovetextaddleader,acmovetextnoleader,acmtext,acnative,acnorm,acnotstacked,acoff,acon,acoqgraphics,acoqhighphoto,acoqlineart,acoqphoto,acoqtext,acoutside,acoverfirstextension,acoversecondextension,acpalettebydrawing,acpalettebysession,acpaperspace,acpaperspacedcs,acpartialmenugroup,acpartialpreview,acpenwidth013,acpenwidth018"
        sKey10 = "acpenwidth025,acpenwidth035,acpenwidth050,acpenwidth070,acpenwidth100,acpenwidth140,acpenwidth200,acpenwidthunk,acpixels,acplotorientationlandscape,acplotorientationportrait,acpoint,acpolicylegacydefault,acpolicylegacylegacy,acpolicylegacyquery,acpolicynewdefault,acpolicynewlegacy,acpolyfacemesh,acpolyline,acpolylinelight,acpolymesh,acpreferenceclassic,acpreferencecustom,acprinteralertonce,acprinteralwaysalert,acprinterneveralert,acprinterneveralertlogonce,acproxyboundingbox,acproxynotshow,acproxyshow,acpviewport,acquadspline3dpoly,acquadsplinepoly,acquadsurfacemesh,acr12_dxf,acr13_dwg,acr13_dxf,acr14_dwg,acr14_dxf,acr15_dwg,acr15_dxf,acr15_template,acradians,acraster,acray,acred,acregion,acrighttoleft,acscaletofit,acscientific,acsecondextensionline,acselectionsetall,acselectionsetcrossing,acselectionsetcrossingpolygon,acselectionsetfence,acselectionsetlast,acselectionsetprevious,acselectionsetwindow,acselectionsetwindowpolygon,acshape,acsimple3dpoly,acsimplemesh,acsimplepoly,acsolid,acspline,acsplinenoarrow,acsplinewitharrow,acsubtraction,actext,actextandarrows,actextflagbackward,actextflagupsidedown,actextonly,actolbasic,actolbottom,actoldeviation,actolerance,actollimits,actolmiddle,actolnone,actolsymmetrical,actoltop,actoolbarbutton,actoolbarcontrol,actoolbardockbottom,actoolbardockleft,actoolbardockright,actoolbardocktop,actoolbarfloating,actoolbarflyout,actoolbarseparator,actoptobottom,actrace,actrue,acucs,acunion,acunknown,acvertcentered,acverticalalignmentbaseline,acverticalalignmentbottom"
        sKey11 = "acverticalalignmentmiddle,acverticalalignmenttop,acview,acviewport2horizontal,acviewport2vertical,acviewport3above,acviewport3below,acviewport3horizontal,acviewport3left,acviewport3right,acviewport3vertical,acviewport4,acvp100_1,acvp10_1,acvp1ft_1ft,acvp1in_1ft,acvp1_1,acvp1_10,acvp1_100,acvp1_128in_1ft,acvp1_16,acvp1_16in_1ft,acvp1_2,acvp1_20,acvp1_2in_1ft,acvp1_30,acvp1_32in_1ft,acvp1_4,acvp1_40,acvp1_4in_1ft,acvp1_50,acvp1_64in_1ft,acvp1_8,acvp1_8in_1ft,acvp2_1,acvp3in_1ft,acvp3_16in_1ft,acvp3_32in_1ft,acvp3_4in_1ft,acvp3_8in_1ft,acvp4_1,acvp6in_1ft,acvp8_1,acvpcustomscale,acvpscaletofit,acwhite,acwindow,acworld,acxline,acyellow,aczoomscaledabsolute,aczoomscaledrelative,aczoomscaledrelativepspace,safearray,safearray-get-dim,safearray-get-element,safearray-get-l-bound,safearray-get-u-bound,safearray-put-element,safearray-type,safearray-value,variant,variant-type,variant-value,vla-activate,vla-add,vla-add3dface,vla-add3dmesh,vla-add3dpoly,vla-addarc,vla-addattribute,vla-addbox,vla-addcircle,vla-addcone,vla-addcustomobject,vla-addcylinder,vla-adddim3pointangular,vla-adddimaligned,vla-adddimangular,vla-adddimdiametric,vla-adddimordinate,vla-adddimradial,vla-adddimrotated,vla-addellipse,vla-addellipticalcone,vla-addellipticalcylinder,vla-addextrudedsolid,vla-addextrudedsolidalongpath,vla-addfitpoint,vla-addhatch,vla-additems,vla-addleader,vla-addlightweightpolyline,vla-addline,vla-addmenuitem,vla-addminsertblock,vla-addmline,vla-addmtext,vla-addobject,vla-addpoint"
        sKey12 = "vla-addpolyfacemesh,vla-addpolyline,vla-addpviewport,vla-addraster,vla-addray,vla-addregion,vla-addrevolvedsolid,vla-addseparator,vla-addshape,vla-addsolid,vla-addsphere,vla-addspline,vla-addsubmenu,vla-addtext,vla-addtolerance,vla-addtoolbarbutton,vla-addtorus,vla-addtrace,vla-addvertex,vla-addwedge,vla-addxline,vla-addxrecord,vla-anglefromxaxis,vla-angletoreal,vla-angletostring,vla-appendinnerloop,vla-appenditems,vla-appendouterloop,vla-appendvertex,vla-arraypolar,vla-arrayrectangular,vla-attachexternalreference,vla-attachtoolbartoflyout,vla-auditinfo,vla-bind,vla-boolean,vla-checkinterference,vla-clear,vla-clipboundary,vla-close,vla-copy,vla-copyfrom,vla-createtypedarray,vla-delete,vla-deletefitpoint,vla-deleteprofile,vla-detach,vla-display,vla-displayplotpreview,vla-distancetoreal,vla-dock,vla-elevateorder,vla-endundomark,vla-erase,vla-eval,vla-evaluate,vla-explode,vla-export,vla-exportprofile,vla-float,vla-get-active,vla-get-activedimstyle,vla-get-activedocument,vla-get-activelayer,vla-get-activelayout,vla-get-activelinetype,vla-get-activeprofile,vla-get-activepviewport,vla-get-activeselectionset,vla-get-activespace,vla-get-activetextstyle,vla-get-activeucs,vla-get-activeviewport,vla-get-alignment,vla-get-alignmentpointacquisition,vla-get-allowlongsymbolnames,vla-get-altfontfile,vla-get-altrounddistance,vla-get-altsuppressleadingzeros,vla-get-altsuppresstrailingzeros,vla-get-altsuppresszerofeet,vla-get-altsuppresszeroinches,vla-get-alttabletmenufile,vla-get-alttextprefix,vla-get-alttextsuffix,vla-get-alttoleranceprecision,vla-get-alttolerancesuppressleadingzeros,vla-get-alttolerancesuppresstrailingzeros,vla-get-alttolerancesuppresszerofeet,vla-get-alttolerancesuppresszeroinches,vla-get-altunits,vla-get-altunitsformat,vla-get-altunitsprecision,vla-get-altunitsscale,vla-get-angle,vla-get-angleformat,vla-get-anglevertex,vla-get-annotation,vla-get-application,vla-get-arclength"
        sKey13 = "vla-get-arcsmoothness,vla-get-area,vla-get-arrowhead1block,vla-get-arrowhead1type,vla-get-arrowhead2block,vla-get-arrowhead2type,vla-get-arrowheadblock,vla-get-arrowheadsize,vla-get-arrowheadtype,vla-get-associativehatch,vla-get-attachmentpoint,vla-get-autoaudit,vla-get-autosaveinterval,vla-get-autosavepath,vla-get-autosnapaperture,vla-get-autosnapaperturesize,vla-get-autosnapmagnet,vla-get-autosnapmarker,vla-get-autosnapmarkercolor,vla-get-autosnapmarkersize,vla-get-autosnaptooltip,vla-get-autotrackingveccolor,vla-get-autotracktooltip,vla-get-backward,vla-get-basepoint,vla-get-batchplotprogress,vla-get-beeponerror,vla-get-bigfontfile,vla-get-block,vla-get-blocks,vla-get-brightness,vla-get-canonicalmedianame,vla-get-caption,vla-get-ceinsertunits,vla-get-ceinsertunitsaction,vla-get-celoadpalette,vla-get-center,vla-get-centermarksize,vla-get-centerplot,vla-get-centertype,vla-get-centroid,vla-get-check,vla-get-circumference,vla-get-clipped,vla-get-clippingenabled,vla-get-closed,vla-get-color,vla-get-columns,vla-get-columnspacing,vla-get-configfile,vla-get-configname,vla-get-constant,vla-get-constantwidth,vla-get-contourlinespersurface,vla-get-contrast,vla-get-controlpoints,vla-get-coordinate,vla-get-coordinates,vla-get-count,vla-get-createbackup,vla-get-cursorsize,vla-get-customdictionary,vla-get-customscale,vla-get-database,vla-get-decimalseparator,vla-get-defaultinterneturl,vla-get-defaultoutputdevice,vla-get-defaultplotstyleforlayers,vla-get-defaultplotstyleforobjects,vla-get-degree,vla-get-delta,vla-get-demandloadarxapp,vla-get-description,vla-get-diameter,vla-get-dictionaries,vla-get-dimensionlinecolor,vla-get-dimensionlineextend,vla-get-dimensionlineweight,vla-get-dimline1suppress,vla-get-dimline2suppress,vla-get-dimlineinside,vla-get-dimlinesuppress,vla-get-dimstyles,vla-get-direction,vla-get-directionvector,vla-get-display,vla-get-displaydraggedobject,vla-get-displaygrips,vla-get-displaygripswithinblocks,vla-get-displaylayouttabs,vla-get-displaylocked,vla-get-displayolescale,vla-get-displayscreenmenu,vla-get-displayscrollbars,vla-get-displaysilhouette,vla-get-dockedvisiblelines,vla-get-dockstatus,vla-get-documents,vla-get-drafting,vla-get-drawingdirection"
        sKey14 = "vla-get-driverspath,vla-get-elevation,vla-get-elevationmodelspace,vla-get-elevationpaperspace,vla-get-enable,vla-get-enablestartupdialog,vla-get-endangle,vla-get-endparameter,vla-get-endpoint,vla-get-endtangent,vla-get-extensionlinecolor,vla-get-extensionlineextend,vla-get-extensionlineoffset,vla-get-extensionlineweight,vla-get-extline1endpoint,vla-get-extline1point,vla-get-extline1startpoint,vla-get-extline1suppress,vla-get-extline2endpoint,vla-get-extline2point,vla-get-extline2startpoint,vla-get-extline2suppress,vla-get-fade,vla-get-fieldlength,vla-get-files,vla-get-fit,vla-get-fitpoints,vla-get-fittolerance,vla-get-floatingrows,vla-get-flyout,vla-get-fontfile,vla-get-fontfilemap,vla-get-forcelineinside,vla-get-fractionformat,vla-get-freeze,vla-get-fullcrcvalidation,vla-get-fullname,vla-get-fullscreentrackingvector,vla-get-graphicswinlayoutbackgrndcolor,vla-get-graphicswinmodelbackgrndcolor,vla-get-gridon,vla-get-gripcolorselected,vla-get-gripcolorunselected,vla-get-gripsize,vla-get-groups,vla-get-handle,vla-get-hasattributes,vla-get-hasextensiondictionary,vla-get-hatchstyle,vla-get-height,vla-get-helpfilepath,vla-get-helpstring,vla-get-historylines,vla-get-horizontaltextposition,vla-get-hwnd,vla-get-hyperlinkdisplaycursor,vla-get-hyperlinkdisplaytooltip,vla-get-hyperlinks,vla-get-imagefile,vla-get-imageframehighlight,vla-get-imageheight,vla-get-imagevisibility,vla-get-imagewidth,vla-get-incrementalsavepercent,vla-get-index,vla-get-insertionpoint,vla-get-invisible,vla-get-islayout,vla-get-isopenwidth,vla-get-isperiodic,vla-get-isplanar,vla-get-isrational,vla-get-isxref,vla-get-keyboardaccelerator,vla-get-keyboardpriority,vla-get-knots,vla-get-label,vla-get-largebuttons,vla-get-lastheight,vla-get-layer,vla-get-layeron,vla-get-layers,vla-get-layout,vla-get-layoutcreateviewport,vla-get-layoutcrosshaircolor,vla-get-layoutdisplaymargins,vla-get-layoutdisplaypaper,vla-get-layoutdisplaypapershadow,vla-get-layouts,vla-get-layoutshowplotsetup,vla-get-leaderlength,vla-get-left,vla-get-legacystylesheet,vla-get-length,vla-get-lenslength,vla-get-licenseserver,vla-get-limits,vla-get-linearscalefactor,vla-get-linespacingfactor,vla-get-linespacingstyle"
        sKey15 = "vla-get-linetype,vla-get-linetypegeneration,vla-get-linetypes,vla-get-linetypescale,vla-get-lineweight,vla-get-localeid,vla-get-lock,vla-get-logfileon,vla-get-logfilepath,vla-get-lowerleftcorner,vla-get-macro,vla-get-maindictionary,vla-get-majoraxis,vla-get-majorradius,vla-get-maxactiveviewports,vla-get-maxautocadwindow,vla-get-maxnumofsymbols,vla-get-mclose,vla-get-mdensity,vla-get-measurement,vla-get-measurementunits,vla-get-menubar,vla-get-menufile,vla-get-menufilename,vla-get-menugroups,vla-get-menus,vla-get-minoraxis,vla-get-minorradius,vla-get-mode,vla-get-modelcrosshaircolor,vla-get-modelspace,vla-get-modeltype,vla-get-momentofinertia,vla-get-monochromevectors,vla-get-mrunumber,vla-get-mspace,vla-get-mvertexcount,vla-get-name,vla-get-namenomnemonic,vla-get-nclose,vla-get-ndensity,vla-get-normal,vla-get-numberofcontrolpoints,vla-get-numberofcopies,vla-get-numberoffaces,vla-get-numberoffitpoints,vla-get-numberofloops,vla-get-numberofvertices,vla-get-nvertexcount,vla-get-objectarxpath,vla-get-objectid,vla-get-objectname,vla-get-objectsnapmode,vla-get-objectsortbyplotting,vla-get-objectsortbypsoutput,vla-get-objectsortbyredraws,vla-get-objectsortbyregens,vla-get-objectsortbyselection,vla-get-objectsortbysnap,vla-get-obliqueangle,vla-get-olelaunch,vla-get-olequality,vla-get-onmenubar,vla-get-opensave,vla-get-origin,vla-get-orthoenabled,vla-get-orthoon,vla-get-output,vla-get-paperspace,vla-get-paperunits,vla-get-parent,vla-get-path,vla-get-patternangle,vla-get-patterndouble,vla-get-patternname,vla-get-patternscale,vla-get-patternspace,vla-get-patterntype,vla-get-perimeter,vla-get-pickadd,vla-get-pickauto,vla-get-pickboxsize,vla-get-pickdrag,vla-get-pickfirst,vla-get-pickfirstselectionset,vla-get-pickgroup,vla-get-plot,vla-get-plotconfigurations,vla-get-plothidden,vla-get-plotlegacy,vla-get-plotorigin,vla-get-plotpolicyforlegacydwgs,vla-get-plotpolicyfornewdwgs,vla-get-plotrotation,vla-get-plotstylename,vla-get-plotstylesheet,vla-get-plottable,vla-get-plottype,vla-get-plotviewportborders,vla-get-plotviewportsfirst"
        sKey16 = "vla-get-plotwithlineweights,vla-get-plotwithplotstyles,vla-get-polartrackingvector,vla-get-postscriptprologfile,vla-get-preferences,vla-get-preset,vla-get-primaryunitsprecision,vla-get-principaldirections,vla-get-principalmoments,vla-get-printerconfigpath,vla-get-printerdescpath,vla-get-printerpapersizealert,vla-get-printerspoolalert,vla-get-printerstylesheetpath,vla-get-printfile,vla-get-printspoolerpath,vla-get-printspoolexecutable,vla-get-productofinertia,vla-get-profiles,vla-get-promptstring,vla-get-proxyimage,vla-get-quieterrormode,vla-get-radiiofgyration,vla-get-radius,vla-get-radiusratio,vla-get-readonly,vla-get-registeredapplications,vla-get-removehiddenlines,vla-get-rendersmoothness,vla-get-rotation,vla-get-rounddistance,vla-get-rows,vla-get-rowspacing,vla-get-saveastype,vla-get-saved,vla-get-savepreviewthumbnail,vla-get-scalefactor,vla-get-scalelineweights,vla-get-secondpoint,vla-get-segmentperpolyline,vla-get-selection,vla-get-selectionsets,vla-get-shortcutmenu,vla-get-showplotstyles,vla-get-showproxydialogbox,vla-get-showrasterimage,vla-get-showwarningmessages,vla-get-singledocumentmode,vla-get-snapbasepoint,vla-get-snapon,vla-get-snaprotationangle,vla-get-solidcheck,vla-get-solidfill,vla-get-standardscale,vla-get-startangle,vla-get-startparameter,vla-get-startpoint,vla-get-starttangent,vla-get-statusid,vla-get-storesqlindex,vla-get-stylename,vla-get-stylesheet,vla-get-submenu,vla-get-supportpath,vla-get-suppressleadingzeros,vla-get-suppresstrailingzeros,vla-get-suppresszerofeet,vla-get-suppresszeroinches,vla-get-system,vla-get-tablesreadonly,vla-get-taborder,vla-get-tagstring,vla-get-target,vla-get-tempfileextension,vla-get-tempfilepath,vla-get-templatedwgpath,vla-get-tempxrefpath,vla-get-textalignmentpoint,vla-get-textcolor,vla-get-texteditor,vla-get-textfont,vla-get-textfontsize,vla-get-textfontstyle,vla-get-textframedisplay,vla-get-textgap,vla-get-textgenerationflag,vla-get-textheight,vla-get-textinside,vla-get-textinsidealign,vla-get-textmovement,vla-get-textoutsidealign,vla-get-textoverride,vla-get-textposition,vla-get-textprecision,vla-get-textprefix,vla-get-textrotation,vla-get-textstring,vla-get-textstyle,vla-get-textstyles,vla-get-textsuffix"
        sKey17 = "vla-get-texturemappath,vla-get-textwinbackgrndcolor,vla-get-textwintextcolor,vla-get-thickness,vla-get-tolerancedisplay,vla-get-toleranceheightscale,vla-get-tolerancejustification,vla-get-tolerancelowerlimit,vla-get-toleranceprecision,vla-get-tolerancesuppressleadingzeros,vla-get-tolerancesuppresstrailingzeros,vla-get-tolerancesuppresszerofeet,vla-get-tolerancesuppresszeroinches,vla-get-toleranceupperlimit,vla-get-toolbars,vla-get-top,vla-get-totalangle,vla-get-translateids,vla-get-transparency,vla-get-truecolorimages,vla-get-twistangle,vla-get-type,vla-get-ucsiconatorigin,vla-get-ucsiconon,vla-get-ucsperviewport,vla-get-unitsformat,vla-get-upperrightcorner,vla-get-upsidedown,vla-get-url,vla-get-urldescription,vla-get-user,vla-get-usercoordinatesystems,vla-get-usestandardscale,vla-get-utility,vla-get-vbe,vla-get-verify,vla-get-version,vla-get-verticaltextposition,vla-get-viewportdefault,vla-get-viewporton,vla-get-viewports,vla-get-views,vla-get-viewtoplot,vla-get-visibilityedge1,vla-get-visibilityedge2,vla-get-visibilityedge3,vla-get-visibilityedge4,vla-get-visible,vla-get-volume,vla-get-weights,vla-get-width,vla-get-windowstate,vla-get-windowtitle,vla-get-workspacepath,vla-get-xrefdatabase,vla-get-xrefdemandload,vla-get-xrefedit,vla-get-xreffadeintensity,vla-get-xreflayervisibility,vla-get-xscalefactor,vla-get-xvector,vla-get-yscalefactor,vla-get-yvector,vla-get-zscalefactor,vla-getangle,vla-getattributes,vla-getbitmaps,vla-getboundingbox,vla-getbulge,vla-getconstantattributes,vla-getcontrolpoint,vla-getcorner,vla-getcustomscale,vla-getdistance,vla-getentity,vla-getextensiondictionary,vla-getfitpoint,vla-getfont,vla-getgridspacing,vla-getinput,vla-getinteger,vla-getinterfaceobject,vla-getinvisibleedge,vla-getkeyword,vla-getloopat,vla-getname,vla-getobject,vla-getorientation,vla-getpapermargins,vla-getpapersize,vla-getpoint,vla-getprojectfilepath,vla-getreal,vla-getsnapspacing,vla-getstring,vla-getsubentity,vla-getucsmatrix,vla-getvariable,vla-getweight,vla-getwidth"
        sKey18 = "vla-put-ceinsertunits,vla-put-ceinsertunitsaction,vla-put-celoadpalette,vla-put-center,vla-put-centermarksize,vla-put-centerplot,vla-put-centertype,vla-put-check,vla-put-circumference,vla-put-clippingenabled,vla-put-closed,vla-put-color,vla-put-columns,vla-put-columnspacing,vla-put-configname,vla-put-constant,vla-put-constantwidth,vla-put-contourlinespersurface,vla-put-contrast,vla-put-controlpoints,vla-put-coordinate,vla-put-coordinates,vla-put-createbackup,vla-put-cursorsize,vla-put-customdictionary,vla-put-customscale,vla-put-decimalseparator,vla-put-defaultinterneturl,vla-put-defaultoutputdevice,vla-put-defaultplotstyleforlayers,vla-put-defaultplotstyleforobjects,vla-put-demandloadarxapp,vla-put-description,vla-put-diameter,vla-put-dimensionlinecolor,vla-put-dimensionlineextend,vla-put-dimensionlineweight,vla-put-dimline1suppress,vla-put-dimline2suppress,vla-put-dimlineinside,vla-put-dimlinesuppress,vla-put-direction,vla-put-directionvector,vla-put-displaydraggedobject,vla-put-displaygrips,vla-put-displaygripswithinblocks,vla-put-displaylayouttabs,vla-put-displaylocked,vla-put-displayolescale,vla-put-displayscreenmenu,vla-put-displayscrollbars,vla-put-displaysilhouette,vla-put-dockedvisiblelines,vla-put-drawingdirection,vla-put-driverspath,vla-put-elevation,vla-put-elevationmodelspace,vla-put-elevationpaperspace,vla-put-enable,vla-put-enablestartupdialog,vla-put-endangle,vla-put-endparameter,vla-put-endpoint,vla-put-endtangent,vla-put-extensionlinecolor,vla-put-extensionlineextend,vla-put-extensionlineoffset,vla-put-extensionlineweight,vla-put-extline1endpoint,vla-put-extline1point,vla-put-extline1startpoint,vla-put-extline1suppress,vla-put-extline2endpoint,vla-put-extline2point,vla-put-extline2startpoint,vla-put-extline2suppress,vla-put-fade,vla-put-fieldlength,vla-put-fit,vla-put-fitpoints,vla-put-fittolerance,vla-put-floatingrows,vla-put-fontfile,vla-put-fontfilemap,vla-put-forcelineinside,vla-put-fractionformat,vla-put-freeze,vla-put-fullcrcvalidation,vla-put-fullscreentrackingvector,vla-put-graphicswinlayoutbackgrndcolor,vla-put-graphicswinmodelbackgrndcolor,vla-put-gridon,vla-put-gripcolorselected,vla-put-gripcolorunselected,vla-put-gripsize,vla-put-hatchstyle,vla-put-height,vla-put-helpfilepath,vla-put-helpstring,vla-put-historylines"
        sKey19 = "vla-put-horizontaltextposition,vla-put-hyperlinkdisplaycursor,vla-put-hyperlinkdisplaytooltip,vla-put-imagefile,vla-put-imageframehighlight,vla-put-imageheight,vla-put-imagevisibility,vla-put-imagewidth,vla-put-incrementalsavepercent,vla-put-insertionpoint,vla-put-invisible,vla-put-isopenwidth,vla-put-keyboardaccelerator,vla-put-keyboardpriority,vla-put-knots,vla-put-label,vla-put-largebuttons,vla-put-lastheight,vla-put-layer,vla-put-layeron,vla-put-layoutcreateviewport,vla-put-layoutcrosshaircolor,vla-put-layoutdisplaymargins,vla-put-layoutdisplaypaper,vla-put-layoutdisplaypapershadow,vla-put-layoutshowplotsetup,vla-put-leaderlength,vla-put-left,vla-put-legacystylesheet,vla-put-lenslength,vla-put-limits,vla-put-linearscalefactor,vla-put-linespacingfactor,vla-put-linespacingstyle,vla-put-linetype,vla-put-linetypegeneration,vla-put-linetypescale,vla-put-lineweight,vla-put-lock,vla-put-logfileon,vla-put-logfilepath,vla-put-macro,vla-put-maindictionary,vla-put-majoraxis,vla-put-majorradius,vla-put-maxactiveviewports,vla-put-maxautocadwindow,vla-put-maxnumofsymbols,vla-put-mclose,vla-put-mdensity,vla-put-measurementunits,vla-put-menufile,vla-put-minorradius,vla-put-mode,vla-put-modelcrosshaircolor,vla-put-modeltype,vla-put-monochromevectors,vla-put-mrunumber,vla-put-mspace,vla-put-name,vla-put-nclose,vla-put-ndensity,vla-put-normal,vla-put-numberofcopies,vla-put-objectarxpath,vla-put-objectsnapmode,vla-put-objectsortbyplotting,vla-put-objectsortbypsoutput,vla-put-objectsortbyredraws,vla-put-objectsortbyregens,vla-put-objectsortbyselection,vla-put-objectsortbysnap,vla-put-obliqueangle,vla-put-olelaunch,vla-put-olequality,vla-put-origin,vla-put-orthoenabled,vla-put-orthoon,vla-put-paperunits,vla-put-path,vla-put-patternangle,vla-put-patterndouble,vla-put-patternscale,vla-put-patternspace,vla-put-pickadd,vla-put-pickauto,vla-put-pickboxsize,vla-put-pickdrag,vla-put-pickfirst,vla-put-pickgroup,vla-put-plothidden,vla-put-plotlegacy,vla-put-plotorigin,vla-put-plotpolicyforlegacydwgs,vla-put-plotpolicyfornewdwgs,vla-put-plotrotation,vla-put-plotstylename,vla-put-plotstylesheet,vla-put-plottable,vla-put-plottype"
        sKey20 = "vla-put-plotviewportborders,vla-put-plotviewportsfirst,vla-put-plotwithlineweights,vla-put-plotwithplotstyles,vla-put-polartrackingvector,vla-put-postscriptprologfile,vla-put-preset,vla-put-primaryunitsprecision,vla-put-printerconfigpath,vla-put-printerdescpath,vla-put-printerpapersizealert,vla-put-printerspoolalert,vla-put-printerstylesheetpath,vla-put-printfile,vla-put-printspoolerpath,vla-put-printspoolexecutable,vla-put-promptstring,vla-put-proxyimage,vla-put-quieterrormode,vla-put-radius,vla-put-radiusratio,vla-put-removehiddenlines,vla-put-rendersmoothness,vla-put-rotation,vla-put-rounddistance,vla-put-rows,vla-put-rowspacing,vla-put-saveastype,vla-put-savepreviewthumbnail,vla-put-scalefactor,vla-put-scalelineweights,vla-put-secondpoint,vla-put-segmentperpolyline,vla-put-showplotstyles,vla-put-showproxydialogbox,vla-put-showrasterimage,vla-put-showwarningmessages,vla-put-singledocumentmode,vla-put-snapbasepoint,vla-put-snapon,vla-put-snaprotationangle,vla-put-solidcheck,vla-put-solidfill,vla-put-standardscale,vla-put-startangle,vla-put-startparameter,vla-put-startpoint,vla-put-starttangent,vla-put-storesqlindex,vla-put-stylename,vla-put-stylesheet,vla-put-supportpath,vla-put-suppressleadingzeros,vla-put-suppresstrailingzeros,vla-put-suppresszerofeet,vla-put-suppresszeroinches,vla-put-tablesreadonly,vla-put-taborder,vla-put-tagstring,vla-put-target,vla-put-tempfileextension,vla-put-tempfilepath,vla-put-templatedwgpath,vla-put-tempxrefpath,vla-put-textalignmentpoint,vla-put-textcolor,vla-put-texteditor,vla-put-textfont,vla-put-textfontsize,vla-put-textfontstyle,vla-put-textframedisplay,vla-put-textgap,vla-put-textgenerationflag,vla-put-textheight,vla-put-textinside,vla-put-textinsidealign,vla-put-textmovement,vla-put-textoutsidealign,vla-put-textoverride,vla-put-textposition,vla-put-textprecision,vla-put-textprefix,vla-put-textrotation,vla-put-textstring,vla-put-textstyle,vla-put-textsuffix,vla-put-texturemappath,vla-put-textwinbackgrndcolor,vla-put-textwintextcolor,vla-put-thickness,vla-put-tolerancedisplay,vla-put-toleranceheightscale,vla-put-tolerancejustification,vla-put-tolerancelowerlimit,vla-put-toleranceprecision,vla-put-tolerancesuppressleadingzeros,vla-put-tolerancesuppresstrailingzeros,vla-put-tolerancesuppresszerofeet,vla-put-tolerancesuppresszeroinches,vla-put-toleranceupperlimit"
        sKey21 = "vla-put-top,vla-put-translateids,vla-put-transparency,vla-put-truecolorimages,vla-put-twistangle,vla-put-type,vla-put-ucsiconatorigin,vla-put-ucsiconon,vla-put-ucsperviewport,vla-put-unitsformat,vla-put-upsidedown,vla-put-url,vla-put-urldescription,vla-put-usestandardscale,vla-put-verify,vla-put-verticaltextposition,vla-put-viewportdefault,vla-put-viewporton,vla-put-viewtoplot,vla-put-visibilityedge1,vla-put-visibilityedge2,vla-put-visibilityedge3,vla-put-visibilityedge4,vla-put-visible,vla-put-weights,vla-put-width,vla-put-windowstate,vla-put-workspacepath,vla-put-xrefdemandload,vla-put-xrefedit,vla-put-xreffadeintensity,vla-put-xreflayervisibility,vla-put-xscalefactor,vla-put-xvector,vla-put-yscalefactor,vla-put-yvector,vla-put-zscalefactor,vla-quit,vla-realtostring,vla-regen,vla-reload,vla-remove,vla-removefrommenubar,vla-removeitems,vla-removemenufrommenubar,vla-rename,vla-replace,vla-resetprofile,vla-reverse,vla-rotate,vla-rotate3d,vla-runmacro,vla-save,vla-saveas,vla-scaleentity,vla-sectionsolid,vla-select,vla-selectatpoint,vla-selectbypolygon,vla-selectonscreen,vla-sendcommand,vla-setbitmaps,vla-setbulge,vla-setcontrolpoint,vla-setcustomscale,vla-setfitpoint,vla-setfont,vla-setgridspacing,vla-setinvisibleedge,vla-setlayoutstoplot,vla-setpattern,vla-setprojectfilepath,vla-setsnapspacing,vla-setvariable,vla-setview,vla-setweight,vla-setwidth,vla-setwindowtoplot,vla-setxdata,vla-setxrecorddata,vla-slicesolid,vla-split,vla-startbatchmode,vla-startundomark,vla-transformby,vla-translatecoordinates,vla-unload,vla-unloadads,vla-unloadarx,vla-unloaddvb,vla-update,vla-wblock,vla-zoomall,vla-zoomcenter,vla-zoomextents,vla-zoompickwindow,vla-zoomscaled,vla-zoomwindow,vlax-3d-point,vlax-add-cmd"
        sKey22 = "vlax-count,vlax-create-object,vlax-curve-getarea,vlax-curve-getclosestpointto,vlax-curve-getclosestpointtoprojection,vlax-curve-getdistatparam,vlax-curve-getdistatpoint,vlax-curve-getendparam,vlax-curve-getendpoint,vlax-curve-getfirstderiv,vlax-curve-getparamatdist,vlax-curve-getparamatpoint,vlax-curve-getpointatdist,vlax-curve-getpointatparam,vlax-curve-getsecondderiv,vlax-curve-getstartparam,vlax-curve-getstartpoint,vlax-curve-isclosed,vlax-curve-isperiodic,vlax-curve-isplanar,vlax-disable-docactivation,vlax-dump-object,vlax-enable-docactivation,vlax-ename->vla-object,vlax-erased-p,vlax-get,vlax-get-acad-object,vlax-get-object,vlax-get-or-create-object,vlax-get-property,vlax-import-type-library,vlax-invoke,vlax-invoke-method,vlax-item,vlax-ldata-delete,vlax-ldata-get,vlax-ldata-list,vlax-ldata-put,vlax-ldata-test,vlax-make-safearray,vlax-make-variant,vlax-map-collection,vlax-method-applicable-p,vlax-new-document,vlax-object-released-p,vlax-open-document,vlax-product-key,vlax-property-available-p,vlax-put,vlax-put-property,vlax-queueexpr,vlax-read-enabled-p,vlax-reg-app,vlax-release-object,vlax-remove-cmd,vlax-safearray->list,vlax-safearray-fill,vlax-safearray-get-dim,vlax-safearray-get-element,vlax-safearray-get-l-bound,vlax-safearray-get-u-bound,vlax-safearray-put-element,vlax-safearray-type,vlax-tmatrix,vlax-typeinfo-available-p,vlax-variant-change-type,vlax-variant-type,vlax-variant-value,vlax-vbabort,vlax-vbabortretryignore,vlax-vbapplicationmodal,vlax-vbarchive,vlax-vbarray,vlax-vbboolean,vlax-vbcancel,vlax-vbcritical,vlax-vbcurrency,vlax-vbdataobject,vlax-vbdate,vlax-vbdefaultbutton1,vlax-vbdefaultbutton2,vlax-vbdefaultbutton3,vlax-vbdirectory,vlax-vbdouble,vlax-vbempty,vlax-vberror,vlax-vbexclamation,vlax-vbhidden,vlax-vbhiragana,vlax-vbignore,vlax-vbinformation,vlax-vbinteger,vlax-vbkatakana,vlax-vblong,vlax-vblowercase,vlax-vbnarrow,vlax-vbno,vlax-vbnormal,vlax-vbnull,vlax-vbobject"
        sKey23 = "vlax-vbok,vlax-vbokcancel,vlax-vbokonly,vlax-vbpropercase,vlax-vbquestion,vlax-vbreadonly,vlax-vbretry,vlax-vbretrycancel,vlax-vbsingle,vlax-vbstring,vlax-vbsystem,vlax-vbsystemmodal,vlax-vbuppercase,vlax-vbvariant,vlax-vbvolume,vlax-vbwide,vlax-vbyes,vlax-vbyesno,vlax-vbyesnocancel,vlax-vla-object->ename,vlax-write-enabled-p,vlr-acdb-reactor,vlr-add,vlr-added-p,vlr-beep-reaction,vlr-command-reactor,vlr-current-reaction-name,vlr-data,vlr-data-set,vlr-deepclone-reactor,vlr-docmanager-reactor,vlr-document,vlr-dwg-reactor,vlr-dxf-reactor,vlr-editor-reactor,vlr-insert-reactor,vlr-linker-reactor,vlr-lisp-reactor,vlr-miscellaneous-reactor,vlr-mouse-reactor,vlr-object-reactor,vlr-owner-add,vlr-owner-remove,vlr-owners,vlr-pers,vlr-pers-activate,vlr-pers-dictname,vlr-pers-list,vlr-pers-p,vlr-pers-release,vlr-range,vlr-range-set,vlr-reaction-names,vlr-reaction-set,vlr-reactions,vlr-reactor.getdictkey,vlr-reactors,vlr-remove,vlr-remove-all,vlr-sysvar-reactor,vlr-toolbar-reactor,vlr-trace-reaction,vlr-type,vlr-types,vlr-undo-reactor,vlr-wblock-reactor,vlr-window-reactor,vlr-xref-reactor"

        ' The leading and trailing commas make every entry, including the very first and last,
        ' appear as ',word,', so the search in GetKeyword needs no special cases. No chunk begins
        ' or ends with a comma, so joining the chunks with one keeps neighbouring entries apart
        ' without creating empty entries.
        arrKeyWord = "," & sKey & "," & sKey2 & "," & sKey3 & "," & sKey4 & "," & sKey5 & "," & sKey6 & "," & sKey7 & "," & sKey8 & "," & sKey9 & "," & sKey10 & "," & sKey11 & "," & sKey12 & "," & sKey13 & "," & sKey14 & "," & sKey15 & "," & sKey16 & "," & sKey17 & "," & sKey18 & "," & sKey19 & "," & sKey20 & "," & sKey21 & "," & sKey22 & "," & sKey23 & ","

    End Sub
    ''' <summary>
    ''' Converts a whole block of source text to HTML, one output line per input line. Each line is
    ''' classified by its first ';' and routed to GetComment, getHtml_with_Comment or getHtml. Every
    ''' line, blank or not, ends with '&lt;br&gt;', so the output keeps the input's line count.
    ''' Lines are split on CRLF only. The result has no page wrapper; pass it to HtmlHeader for a
    ''' full document.
    ''' </summary>
    Public Function HtmlCode(ByVal schuoi As String) As String

        Dim i As Integer
        Dim arr() As String
        Dim sData, s As String

        ' Must run before any helper below, because it fills arrSChar and arrKeyWord, which
        ' getHtml and GetKeyword read. Rebuilding the table on each call costs a few
        ' concatenations but means callers need no separate setup step.
        Call InitKeyWord()

        ' Output accumulates here by plain concatenation, one converted line plus '<br>' at a
        ' time.
        sData = ""
        ' Split on an empty input still returns one empty element. The loop therefore runs at
        ' least once, and the result for empty input is a single '<br>'.
        arr = Split(schuoi, vbCrLf)
        For i = 0 To UBound(arr)
            s = arr(i)
            ' Blank and whitespace-only lines produce no text, only the '<br>' below, so empty
            ' lines in the source still show as empty lines.
            If Trim(s) <> "" Then
                Dim p As Integer
                ' The search runs on the trimmed line, so p = 1 means the first non-space
                ' character is ';'. Example: '   ; note' trims to '; note' and gives p = 1, so the
                ' whole line is a comment. 'x ; y' gives p = 3 and goes to getHtml_with_Comment
                ' instead.
                p = GetPos(Trim(s), ";")
                If p <> 0 Then
                    If p = 1 Then
                        ' Passes the untrimmed line, so the leading spaces reach GetComment, which
                        ' keeps runs of them visible by turning each pair into '&nbsp; '.
                        sData = sData + GetComment(s)
                    Else
                        ' A later ';' may start a comment or may sit inside a quoted string;
                        ' getHtml_with_Comment decides which.
                        sData = sData + getHtml_with_Comment(s)
                    End If
                Else
                    ' No ';' anywhere in the line, so all of it is treated as code.
                    sData = sData + getHtml(s)
                End If
            End If
            ' Added after every input line, including the last, so the output always ends in
            ' '<br>'.
            sData = sData + "<br>"
        Next

        ' The text is returned without a page wrapper; HtmlHeader adds the styles that give the k
        ' and c classes their colours.
        HtmlCode = sData
    End Function
    ''' <summary>
    ''' Thin wrapper over InStr that returns the 1-based position of str2 in str1, or 0 when it is
    ''' absent. When either string is empty or Nothing (VB treats Nothing as equal to ""), the If is
    ''' skipped and the function returns Integer's default of 0. Callers therefore treat 'empty' and
    ''' 'not found' alike, and every caller here only tests for 0 or compares two positions.
    ''' </summary>
    Private Function GetPos(ByVal str1 As String, ByVal str2 As String) As Integer ' Get Pos insert sub string
        If (str1 <> "" And str2 <> "") Then
            GetPos = InStr(str1, str2)
        End If
    End Function
    ''' <summary>
    ''' Splits a code line at the first ';' that is not inside a double-quoted string. The part
    ''' before it goes through getHtml, and the rest, ';' included, goes through GetComment. The
    ''' scan moves forward one quoted string at a time. If the next ';' comes before the next quote,
    ''' that ';' starts the comment. Otherwise everything up to the closing quote is emitted as code
    ''' and the scan restarts after it.
    ''' </summary>
    Private Function getHtml_with_Comment(ByVal s As String) As String
        ' In VB.NET the As clause applies to every name in the list, so p, p1 and p2 are all
        ' Integer positions into the current s.
        Dim p, p1, p2 As Integer
        Dim str As String

        str = ""
        ' Every pass either leaves the function or shortens s by at least one character, so the
        ' loop always ends.
        Do While (True)
            ' Recomputed on each pass, because s is cut down at the end of the loop body.
            p = GetPos(s, ";")
            ' Any ';' seen earlier was inside a string already emitted, so the rest of s is plain
            ' code.
            If p = 0 Then
                getHtml_with_Comment = str + getHtml(s)
                Exit Function
            End If
            ' Position of the next double quote. Only '"' is tracked; single quotes have no
            ' meaning to this scan.
            p1 = GetPos(s, """")
            ' No quote remains, so the ';' at p cannot be inside a string. The shared split after
            ' the loop handles it.
            If p1 = 0 Then
                Exit Do
            End If
            ' The ';' comes before any quote, so it starts the comment. Example: 'a ; "x"' gives p
            ' = 3 and p1 = 5. 'a ' is rendered as code, and '; "x"' becomes the comment, quotes
            ' and all.
            If p < p1 Then
                ' Left(s, p - 1) excludes the ';', and Mid(s, p) starts at it, so the ';' appears
                ' once, inside the comment colour.
                str = str + getHtml(Left(s, p - 1))
                str = str + GetComment(Mid(s, p))
                getHtml_with_Comment = str
                Exit Function
            End If

            ' Looks for the quote that closes the string opened at p1. Example: '(princ "a;b") ;
            ' note' gives p = 10, p1 = 8 and p2 = 12. '(princ "a;b"' is emitted as code, and s
            ' becomes ') ; note'. On the next pass p = 3 and p1 = 0, so the loop exits and splits
            ' ') ' from '; note'.
            p2 = InStr(p1 + 1, s, """")
            ' Unclosed string. Here p > p1, so the ';' lies after the opening quote. The text
            ' before the ';' is emitted as code and s is cut to start at it. That makes p = 1 on
            ' the next pass, which sends the remainder to GetComment through either the p < p1
            ' branch or the exit after the loop.
            If p2 = 0 Then
                str = str + getHtml(Left(s, p - 1))
                s = Mid(s, p)
            Else
                ' Emits everything up to and including the closing quote as one code chunk.
                ' getHtml does not know about strings, so words inside the quotes are still split
                ' at spaces and separators and checked against the keyword table.
                str = str + getHtml(Left(s, p2))
                ' Scanning resumes just after the closing quote, so a ';' inside that string is
                ' never looked at again.
                s = Mid(s, p2 + 1)
            End If
        Loop

        ' Reached only through the p1 = 0 exit, where p still holds the ';' position found on this
        ' pass.
        str = str + getHtml(Left(s, p - 1))
        str = str + GetComment(Mid(s, p))

        getHtml_with_Comment = str
    End Function
    ''' <summary>
    ''' Renders one piece of code. Leading spaces become '&amp;nbsp;' entities. The trimmed text is
    ''' cut into words at spaces and the arrSChar characters, and each word is either wrapped by
    ''' GetKeyword or HTML-encoded. Each separator is copied back from the original text. A counter
    ''' p tracks where the next separator sits, which works because the copy used for splitting has
    ''' exactly the same length as the text.
    ''' </summary>
    Private Function getHtml(ByVal s As String) As String
        Dim p, i As Integer
        Dim str, sKey, strFind As String
        Dim Space As String

        str = ""
        Space = ""

        ' Empty or whitespace-only pieces return an empty string, so callers can pass Left(s, 0)
        ' or a run of spaces without producing stray entities.
        If (Trim(s) = "") Then
            getHtml = str
            Exit Function
        End If
        'Dung dau
        For i = 1 To Len(s)
            ' Counts only leading space characters; the first non-space ends the count. Example: '
            ' (a)' gives Space = '&nbsp;&nbsp;'. Trailing spaces are removed by the Trim below and
            ' are not rendered.
            If (Mid(s, i, 1) <> " ") Then
                Exit For
            Else
                Space = Space & "&nbsp;"
            End If
        Next

        ' From here on s is the trimmed text, and every position refers to it; the indentation is
        ' held separately in Space.
        s = Trim(s)
        ' strFind is a copy in which each separator is swapped for a space. Every replacement is
        ' one character for one character, so an index in strFind points to the same character
        ' position in s.
        strFind = s
        ' Walks all five separators, indices 0 to 4 as set by InitKeyWord.
        For i = 0 To UBound(arrSChar)
            ' This check only skips a Replace that would change nothing; the output is the same
            ' either way.
            If (GetPos(s, arrSChar(i)) > 0) Then
                strFind = Replace(strFind, arrSChar(i), " ")
            End If
        Next

        Dim arrWord() As String
        ' Consecutive separators produce empty strings, and a separator at either end produces an
        ' empty first or last element. These empties keep p aligned, so they must not be filtered
        ' out. Example: '(setq a 1)' becomes ' setq a 1 ' and splits into '', 'setq', 'a', '1',
        ' ''.
        arrWord = Split(strFind, " ") 'tach cac tu cach nhau 1 khoang trang (") ")
        p = 0
        ' Each element is one word followed by one separator in s, except the last element, which
        ' has nothing after it. Tracing '(setq a 1)', length 10: '' emits '(' and p becomes 1.
        ' 'setq' is a keyword, p becomes 5, ' ' is emitted, p becomes 6. 'a' gives p = 7, emits '
        ' ', p = 8. '1' gives p = 9, emits ')', p = 10. The final '' finds p = 10, not below 10,
        ' and emits nothing.
        For i = 0 To UBound(arrWord)

            ' An empty element means two separators were adjacent; only the separator after it is
            ' emitted.
            If (arrWord(i) <> "") Then
                ' An empty result means the word is not a keyword. The word is then encoded so
                ' that '<', '&' or quotes in it do not break the markup.
                sKey = GetKeyword(arrWord(i))
                If (sKey <> "") Then
                    str = str & sKey
                Else
                    str = str & WebUtility.HtmlEncode(arrWord(i))
                End If
                ' Advances past the word by its original length, not by the length of the markup
                ' just appended.
                p = p + Len(arrWord(i))
            End If
            ' Guards the last element, which has no separator after it in s.
            If (p < Len(s)) Then
                ' Copies the real separator from s, not from strFind, so '(', '=', ')', ',' and
                ' '.' reappear as themselves while word boundaries still fall on them.
                str = str & WebUtility.HtmlEncode(Mid(s, p + 1, 1))
            End If
            p = p + 1
        Next

        ' Runs of spaces inside the line would collapse in HTML, so each pair becomes '&nbsp; ',
        ' keeping roughly their width. The tags written by GetKeyword contain only single spaces,
        ' so they are left intact.
        s = Replace(str, "  ", "&nbsp; ")
        ' The indentation was counted before Trim removed it and is restored here as the '&nbsp;'
        ' prefix.
        str = Space + s

        getHtml = str
    End Function
    ''' <summary>
    ''' Returns the word wrapped in a font element of class k when it is in arrKeyWord, and an empty
    ''' string otherwise; getHtml reads the empty string as 'not a keyword'. The search looks for
    ''' ',word,', so a word matches only a whole entry. For example, 'car' does not match inside
    ''' 'cdar', because ',car,' would need commas on both sides.
    ''' </summary>
    Private Function GetKeyword(ByVal sKey As String) As String

        ' Words shorter than two characters are never highlighted, even when the table lists them,
        ' such as '+' or 't'. This also keeps one-letter variable names plain.
        If (Len(sKey) < 2) Then
            GetKeyword = ""
            Exit Function
        End If

        ' Relies on arrKeyWord having been built by InitKeyWord. The comma delimiters cannot clash
        ' with a word, because ',' is one of the separators getHtml splits on.
        If (InStr(arrKeyWord, "," & sKey & ",") > 0) Then
            ' The keyword is encoded too, since some entries contain '>' or '*', and '>' is
            ' special in HTML.
            GetKeyword = "<font class=k>" & WebUtility.HtmlEncode(sKey) & "</font>"
        Else
            GetKeyword = ""
        End If

    End Function
    ''' <summary>
    ''' Renders a comment, ';' included, in the class c colour, and nothing inside it is checked
    ''' against the keyword table. The text is encoded first, and only then are double spaces turned
    ''' into '&amp;nbsp; ', so the entity's '&amp;' is not itself escaped.
    ''' </summary>
    Private Function GetComment(ByVal sComment As String) As String
        sComment = Replace(WebUtility.HtmlEncode(sComment), "  ", "&nbsp; ")
        GetComment = "<font class=c>" & sComment & "</font>"
    End Function

    ''' <summary>
    ''' Turns ordinary text into HTML in one of two modes chosen by Link: a column of links, one per
    ''' CRLF line, or encoded text with each line break turned into '&lt;br&gt;'. The result is
    ''' built in the function's own return variable, which starts as Nothing and concatenates like
    ''' an empty string.
    ''' </summary>
    Public Function HtmlFormat(ByVal str As String, ByVal Link As Boolean) As String
        Dim arr() As String
        Dim i As Integer
        Dim sLink, s As String

        If (Link = True) Then
            ' An empty str still splits into one empty line, which gives a single link with href
            ' '#' and no text.
            arr = Split(str, vbCrLf)

            For i = 0 To UBound(arr)
                s = arr(i)
                ' A line beginning with one of these two query prefixes is appended unchanged to a
                ' fixed page address. The link text shown is a fixed label instead of the line
                ' itself.
                If Left(s, 4) = "?id=" Then
                    sLink = "http://caulacbovb.com/forum/download/file.php" & s
                    s = "Tải về"
                ElseIf Left(s, 3) = "?f=" Then
                    sLink = "http://caulacbovb.com/forum/viewtopic.php" & s
                    s = "Xem bài viết"
                Else
                    ' Any other line becomes an in-page anchor reference to itself, with the line
                    ' as the link text.
                    sLink = "#" & s
                End If
                ' Both the href and the text are encoded. Encoding turns any '"' in the href into
                ' '&quot;', which keeps the attribute's quoting intact. Every link is followed by
                ' '<br>', so each input line stays on its own output line.
                HtmlFormat = HtmlFormat & "<a href=""" & WebUtility.HtmlEncode(sLink) & """>" & WebUtility.HtmlEncode(s) & "</a><br>"
            Next
        Else
            ' Encoding comes before the Replace so the inserted '<br>' tags are not escaped.
            ' HtmlEncode leaves CR and LF as they are, so the CRLF pairs are still there to
            ' replace. A trailing '<br>' is added after the last line, matching the link mode.
            HtmlFormat = Replace(WebUtility.HtmlEncode(str), vbCrLf, "<br>") + "<br>"
        End If

    End Function
    ''' <summary>
    ''' Wraps an already rendered HTML fragment in a full page. str is inserted as it is, without
    ''' encoding, so it should be output of HtmlCode or HtmlFormat or other markup. The style block
    ''' defines the k and c classes that GetKeyword and GetComment write, and lists a fixed-width
    ''' font first so the '&amp;nbsp;' indentation lines up.
    ''' </summary>
    Public Function HtmlHeader(ByVal str As String) As String
        Dim s As String

        s = ""
        s = s + "<html><style type=text/css><!--"
        ' The font rule applies to every font element, including the k and c ones, so keywords and
        ' comments share one family and size and differ only in colour.
        s = s + " font {font-family: Courier New, Tahoma; font-size: 14px;}"
        s = s + " a:link {color: #0033FF; text-decoration: none} a:hover {color: #000000}"
        ' .k must match the class written by GetKeyword, and .c the class written by GetComment.
        ' Renaming either side alone leaves that text uncoloured.
        s = s + " .k {color: #000088;}"
        s = s + " .c {color: #008800;}"
        ' The outer font element gives plain code text, which has no class, the same font rule as
        ' the coloured parts.
        s = s + " --></style><body><font>"
        s = s + str
        ' Closes the elements opened above in reverse order.
        s = s + "</font></body></html>"

        HtmlHeader = s

    End Function

End Class
